Imports ADODB
Partial Public Class RdbmsObj
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Doubles every single quote so the value can sit inside a '...' SQL literal; for example a'b
    ''' becomes a''b. Concatenating with "" first turns Nothing into an empty string, and turns
    ''' numbers and dates into text in the current culture's format.
    ''' </summary>
    Private Shared Function EscSql(ByVal Value As Object) As String
        Return Replace(CStr(Value & ""), "'", "''")
    End Function

    ''' <summary>
    ''' Copies the tables one after another, reading each from LoadCon and writing it row by row
    ''' into MisCon. Every source column is addressed by position, so each old table's column order
    ''' must match the indices used here.
    ''' </summary>
    Private Sub LoadErgazTbl()

        ' RowNo counts only the rows of the table being copied and is reset before each table.
        RowNo = 0
        ' A keyset cursor is used because ADO reports RecordCount as -1 on a forward-only cursor,
        ' and the count sizes the progress bar and the label. With Select *, Ergaz in the old
        ' database needs at least 172 columns, since index 171 is read below.
        LoadRslt.Open("Select * From Ergaz", LoadCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        ' An empty table skips the loop, so Progbar keeps whatever the previous table left in it.
        If LoadRslt.RecordCount > 0 Then
            Progbar.Value = 0
            Progbar.Maximum = LoadRslt.RecordCount
            LoadRslt.MoveFirst()
            Do While Not LoadRslt.EOF()

                ' The Insert must run first. The three Updates that follow match on Ccode and
                ' Ecode and change nothing if this row is missing. Trim(CType(..., String)) raises
                ' InvalidCastException on a Null in column 128 or 129, which ends the copy.
                MisCon.Execute("Insert Into Ergaz (Ccode,Ecode,ExOraria,Eroloi) Values ('" & EscSql(LoadRslt(0).Value) & "','" & EscSql(LoadRslt(1).Value) &
                               "','" & EscSql(Trim(CType(LoadRslt(128).Value, String))) & "','" & EscSql(Trim(CType(LoadRslt(129).Value, String))) & "')", , CommandTypeEnum.adCmdText)

                ' Numeric columns go in unquoted through CStr, which raises InvalidCastException
                ' on a Null source value. Text columns go through EscSql and are quoted. If MisCon
                ' already holds more than one row with this Ccode and Ecode, each Update writes to
                ' all of them.
                MisCon.Execute("Update Ergaz Set Eepon='" & EscSql(LoadRslt(2).Value) & "',Eonoma='" & EscSql(LoadRslt(3).Value) & "',Eonoma1='" & EscSql(LoadRslt(154).Value) & "',EeponPat='" & EscSql(LoadRslt(4).Value) &
                               "',EonomPat='" & EscSql(LoadRslt(5).Value) & "',EeponMht='" & EscSql(LoadRslt(6).Value) & "',EonomMht='" & EscSql(LoadRslt(7).Value) & "',Etaft='" & EscSql(LoadRslt(8).Value) &
                               "',EtoposGen='" & EscSql(LoadRslt(9).Value) & "',Eodos='" & EscSql(LoadRslt(10).Value) & "',Earithm='" & EscSql(LoadRslt(11).Value) & "',Epolh='" & EscSql(LoadRslt(12).Value) &
                               "',Etk='" & EscSql(LoadRslt(13).Value) & "',Ethl1='" & EscSql(LoadRslt(14).Value) & "',Ethl2='" & EscSql(LoadRslt(15).Value) & "',EgramGnos='" & EscSql(LoadRslt(16).Value) &
                               "',Eyphk='" & EscSql(LoadRslt(17).Value) & "',EhmGenDt='" & EscSql(LoadRslt(18).Value) & "',Eoikokat=" & CStr(LoadRslt(19).Value) & ",Egenos=" & CStr(LoadRslt(20).Value) &
                               ",EcostCod='" & EscSql(LoadRslt(21).Value) & "',EcostPos1=" & CStr(LoadRslt(22).Value) & ",EcostPos2=" & CStr(LoadRslt(23).Value) & ",EcostPos3=" & CStr(LoadRslt(24).Value) &
                               ",EcostPos4=" & CStr(LoadRslt(25).Value) & ",ElogPlhr='" & EscSql(LoadRslt(26).Value) & "',ElogProk='" & EscSql(LoadRslt(27).Value) & "',ElogDan='" & EscSql(LoadRslt(28).Value) &
                               "',Esxolia='" & EscSql(LoadRslt(29).Value) & "',Ekathg='" & EscSql(LoadRslt(30).Value) & "',Etrap='" & EscSql(LoadRslt(31).Value) & "',EtrapLog='" & EscSql(LoadRslt(32).Value) &
                               "',EtrapYpo='" & EscSql(LoadRslt(33).Value) & "',Tsmede01=" & CStr(LoadRslt(155).Value) &
                               ",Tsmede02=" & CStr(LoadRslt(156).Value) & ",Tsmede03=" & CStr(LoadRslt(157).Value) & ",Tsmede04=" & CStr(LoadRslt(158).Value) & ",Tsmede05=" & CStr(LoadRslt(159).Value) &
                               ",EariMhtr1='" & EscSql(CStr(LoadRslt(160).Value)) & "',Ewarn='" & EscSql(LoadRslt(34).Value) & "',EwarnDt='" & EscSql(LoadRslt(35).Value) & "',EwarnMon='" & EscSql(LoadRslt(36).Value) &
                               "',EtekaKad='" & EscSql(LoadRslt(171).Value) & "' Where Ccode='" & EscSql(LoadRslt(0).Value) & "' And Ecode='" & EscSql(LoadRslt(1).Value) & "'", , CommandTypeEnum.adCmdText)

                ' Columns 130, 136 and 137 are trimmed the same way as 128 and 129, so a Null in
                ' any of them also raises an error. Column 148 is not written here; the next
                ' Update stores it as EergStart.
                MisCon.Execute("Update Ergaz Set Eoikodom=" & CStr(LoadRslt(37).Value) & ",Etriet=" & CStr(LoadRslt(38).Value) & ",Ekyliom=" & CStr(LoadRslt(39).Value) &
                               ",Eypo='" & EscSql(LoadRslt(40).Value) & "',Efoto='" & EscSql(LoadRslt(41).Value) & "',Evitae='" & EscSql(LoadRslt(42).Value) & "',Eafm='" & EscSql(LoadRslt(43).Value) &
                               "',Edoy='" & EscSql(LoadRslt(44).Value) & "',Etekna=" & CStr(LoadRslt(45).Value) & ",EsyntFmy=" & CStr(LoadRslt(46).Value) & ",Echild=" & CStr(LoadRslt(47).Value) &
                               ",EaaOaed='" & EscSql(LoadRslt(48).Value) & "',EaaAnhl='" & EscSql(LoadRslt(49).Value) & "',EaaAlod='" & EscSql(LoadRslt(50).Value) & "',Eekath=" & CStr(LoadRslt(51).Value) &
                               ",EyperTekm=" & CStr(LoadRslt(52).Value) & ",EyperCalc=" & CStr(LoadRslt(53).Value) &
                               ",Eprokat=" & CStr(LoadRslt(54).Value) & ",Ekad='" & EscSql(LoadRslt(55).Value) &
                               "',EkadEid='" & EscSql(LoadRslt(56).Value) & "',EasfHm=" & CStr(LoadRslt(57).Value) & ",EypalOrom=" & CStr(LoadRslt(58).Value) & ",Eepag='" & EscSql(LoadRslt(59).Value) &
                               "',EtamCod='" & EscSql(LoadRslt(60).Value) & "',EariMhtr='" & EscSql(LoadRslt(61).Value) & "',Eamk='" & EscSql(LoadRslt(62).Value) & "',EeidAsf='" & EscSql(LoadRslt(63).Value) &
                               "',Eperiod='" & EscSql(LoadRslt(64).Value) & "',Eorario='" & EscSql(LoadRslt(65).Value) & "',EorioAsf=" & CStr(LoadRslt(66).Value) & ",EeisfTekm=" & CStr(LoadRslt(67).Value) &
                               ",EamoibTekm=" & CStr(LoadRslt(68).Value) & ",EasfKlash=" & CStr(LoadRslt(69).Value) & ",Eepox=" & CStr(LoadRslt(70).Value) & ",Eeee=" & CStr(LoadRslt(71).Value) &
                               ",Emee=" & CStr(LoadRslt(72).Value) & ",Eprosayx=" & CStr(LoadRslt(73).Value) &
                               ",EactSymb=" & CStr(LoadRslt(74).Value) & ",Eentoli='" & EscSql(Trim(CType(LoadRslt(130).Value, String))) & "',EstProg='" & EscSql(Trim(CType(LoadRslt(136).Value, String))) &
                               "',EendProg='" & EscSql(Trim(CType(LoadRslt(137).Value, String))) & "',Efmy=" & CStr(LoadRslt(138).Value) & ",Eapd=" & CStr(LoadRslt(139).Value) &
                               ",Efor=" & CStr(LoadRslt(140).Value) & ",Eorism=" & CStr(LoadRslt(141).Value) & ",Efile1='" & EscSql(LoadRslt(142).Value) & "',Efile2='" & EscSql(LoadRslt(143).Value) &
                               "',EeisfAll=" & CStr(LoadRslt(144).Value) & ",EorMhn=" & CStr(LoadRslt(145).Value) & ",EorEtos=" & CStr(LoadRslt(146).Value) &
                               ",Edaskal=" & CStr(LoadRslt(147).Value) &
                               ",Eaitia=" & CStr(LoadRslt(149).Value) & ",EwrkArg=" & CStr(LoadRslt(150).Value) & ",Emoto='" & EscSql(LoadRslt(168).Value) & "',Eown=" & CStr(LoadRslt(169).Value) &
                               ",EsynErg=" & CStr(LoadRslt(170).Value) & " Where Ccode='" & EscSql(LoadRslt(0).Value) & "' And Ecode='" & EscSql(LoadRslt(1).Value) & "'", , CommandTypeEnum.adCmdText)

                ' ExOraria is written again here from column 128 without Trim. This later value
                ' replaces the trimmed one stored by the Insert.
                MisCon.Execute("Update Ergaz Set Escode='" & EscSql(LoadRslt(75).Value) & "',Espin='" & EscSql(LoadRslt(76).Value) &
                               "',Esepid='" & EscSql(LoadRslt(77).Value) & "',Esypol='" & EscSql(LoadRslt(78).Value) & "',Emk=" & CStr(LoadRslt(79).Value) & ",EsymbStart='" & EscSql(LoadRslt(80).Value) &
                               "',EergStart='" & EscSql(LoadRslt(148).Value) & "',EepidCod='" & EscSql(LoadRslt(81).Value) & "',EepidPoso1=" & CStr(LoadRslt(82).Value) &
                               ",EepidPoso2=" & CStr(LoadRslt(83).Value) & ",EepidPoso3=" & CStr(LoadRslt(84).Value) & ",EepidPoso4=" & CStr(LoadRslt(85).Value) & ",EepidPoso5=" & CStr(LoadRslt(86).Value) &
                               ",Eplhres=" & CStr(LoadRslt(87).Value) & ",Efull=" & CStr(LoadRslt(88).Value) &
                               ",Eweek=" & CStr(LoadRslt(89).Value) & ",Ehours=" & CStr(LoadRslt(90).Value) & ",EgenProyp=" & CStr(LoadRslt(91).Value) & ",EkladProyp=" & CStr(LoadRslt(92).Value) &
                               ",EapolProyp=" & CStr(LoadRslt(93).Value) & ",EsumDays=" & CStr(LoadRslt(94).Value) & ",Eepid='" & EscSql(LoadRslt(95).Value) &
                               "',EepidAxia=" & CStr(LoadRslt(96).Value) & ",EstEt=" & CStr(LoadRslt(97).Value) & ",EendEt=" & CStr(LoadRslt(98).Value) &
                               ",EstMhn=" & CStr(LoadRslt(99).Value) & ",EendMhn=" & CStr(LoadRslt(100).Value) & ",Emin=" & CStr(LoadRslt(101).Value) &
                               ",Emax=" & CStr(LoadRslt(102).Value) & ",EcalcType=" & CStr(LoadRslt(103).Value) & ",Pperiod='" & EscSql(LoadRslt(104).Value) &
                               "',Phmeres=" & CStr(LoadRslt(105).Value) & ",Pdays=" & CStr(LoadRslt(106).Value) & ",Phours01=" & CStr(LoadRslt(107).Value) &
                               ",Phours02=" & CStr(LoadRslt(108).Value) & ",Phours03=" & CStr(LoadRslt(109).Value) & ",Phours04=" & CStr(LoadRslt(110).Value) &
                               ",Phours05=" & CStr(LoadRslt(111).Value) & ",Phours06=" & CStr(LoadRslt(112).Value) & ",Phours07=" & CStr(LoadRslt(113).Value) &
                               ",Phours08=" & CStr(LoadRslt(114).Value) & ",Phours09=" & CStr(LoadRslt(115).Value) & ",Phours10=" & CStr(LoadRslt(116).Value) &
                               ",Phours11=" & CStr(LoadRslt(117).Value) & ",Phours12=" & CStr(LoadRslt(118).Value) & ",Ptakt='" & EscSql(LoadRslt(119).Value) &
                               "',PhoursSyn1=" & CStr(LoadRslt(120).Value) & ",PhoursSyn2=" & CStr(LoadRslt(121).Value) & ",PhoursSyn3=" & CStr(LoadRslt(122).Value) &
                               ",PhoursSyn4=" & CStr(LoadRslt(123).Value) & ",LastUpd='" & EscSql(LoadRslt(124).Value) & "',Eeidik='" & EscSql(LoadRslt(125).Value) &
                               "',Phour=" & CStr(LoadRslt(126).Value) & ",EapolTyp=" & CStr(LoadRslt(127).Value) & ",ExOraria='" & EscSql(LoadRslt(128).Value) & "',Etsmede=" & CStr(LoadRslt(131).Value) &
                               ",EdtAlod='" & EscSql(LoadRslt(132).Value) & "',ErolCod='" & EscSql(LoadRslt(133).Value) &
                               "',Eapok=" & CStr(LoadRslt(134).Value) & ",Ebard='" & EscSql(LoadRslt(135).Value) &
                               "',EapodType=" & LoadRslt(151).Value & ",Exart=" & LoadRslt(152).Value & ",E45=" & LoadRslt(153).Value &
                               ",EapodType2=" & LoadRslt(161).Value & ",Egdbr=" & LoadRslt(162).Value & ",E4690=" & CStr(LoadRslt(163).Value) &
                               ",EergTyp=" & CStr(LoadRslt(164).Value) & ",DkadEid='" & EscSql(CStr(LoadRslt(165).Value)) & "',Eship='" & EscSql(CStr(LoadRslt(166).Value)) &
                               "',Exora='" & EscSql(CStr(LoadRslt(167).Value)) & "' Where Ccode='" & EscSql(LoadRslt(0).Value) & "' And Ecode='" & EscSql(LoadRslt(1).Value) & "'", , CommandTypeEnum.adCmdText)
                ' The cursor moves before RowNo is counted, so the label and the bar show how many
                ' rows have already been written.
                LoadRslt.MoveNext()
                RowNo = RowNo + 1
                ' Example: after the 3rd of 40 rows the label ends in "3/40".
                Lbl.Text = "Μεταφορά εργαζομένων..." & RowNo & "/" & LoadRslt.RecordCount
                ' Refresh repaints the label at once. A plain Text change would not show until
                ' this loop gives the thread back.
                Lbl.Refresh()
                ' Maximum was set to the same RecordCount, so Value reaches Maximum exactly on the
                ' last row. A ProgressBar throws if Value goes past Maximum.
                Progbar.Value = Progbar.Value + 1
            Loop
        End If
        ' Closing lets the same LoadRslt be opened on the next table. ADO raises an error on Open
        ' if the recordset is still open.
        LoadRslt.Close()

        RowNo = 0
        ' ErgRest needs at least 77 source columns, since index 76 is read below.
        LoadRslt.Open("Select * From ErgRest", LoadCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            ' Rowcnt grows by this table's row count; no other table in this method adds to it.
            ' Progbar is neither reset nor advanced for ErgRest, so it keeps the state left by
            ' Ergaz.
            Rowcnt = Rowcnt + LoadRslt.RecordCount
            LoadRslt.MoveFirst()
            Do While Not LoadRslt.EOF
                ' As with Ergaz, the key row is inserted first so the two Updates below have a row
                ' to match.
                MisCon.Execute("Insert Into ErgRest (Ccode,Ecode) Values('" & EscSql(LoadRslt(0).Value) & "','" & EscSql(LoadRslt(1).Value) & "')", , CommandTypeEnum.adCmdText)

                ' Source positions are not in target order here. Columns 33 to 36 are written
                ' before 29 to 32.
                MisCon.Execute("Update ErgRest Set Eflags='" & EscSql(LoadRslt(2).Value) & "',EekdArxi='" & EscSql(LoadRslt(3).Value) & "',EekdDat='" & EscSql(LoadRslt(4).Value) &
                               "',ElhxhDat='" & EscSql(LoadRslt(5).Value) & "',EadDiamNumEgr='" & EscSql(LoadRslt(6).Value) & "',EadDiamDatEgr='" & EscSql(LoadRslt(7).Value) &
                               "',EadVisaNum='" & EscSql(LoadRslt(8).Value) & "',EadVisaApo='" & EscSql(LoadRslt(9).Value) & "',EadVisaEos='" & EscSql(LoadRslt(10).Value) &
                               "',EanergNum='" & EscSql(LoadRslt(11).Value) & "',Efax='" & EscSql(LoadRslt(12).Value) & "',Eemail='" & EscSql(LoadRslt(13).Value) & "',EantKat='" & EscSql(LoadRslt(14).Value) &
                               "',EantKatApo='" & EscSql(LoadRslt(15).Value) & "',EantKatEos='" & EscSql(LoadRslt(16).Value) & "',EantKatHour=" & CStr(LoadRslt(17).Value) &
                               ",EantKatEtos=" & CStr(LoadRslt(18).Value) & ",Eallo='" & EscSql(LoadRslt(19).Value) & "',EadDiamNum='" & EscSql(LoadRslt(20).Value) &
                               "',EadDiamDat='" & EscSql(LoadRslt(21).Value) & "',Especial=" & CStr(LoadRslt(22).Value) & ",PerCode='" & EscSql(LoadRslt(23).Value) &
                               "',KalCode='" & EscSql(LoadRslt(24).Value) & "',DimCode='" & EscSql(LoadRslt(25).Value) & "',KoinCode='" & EscSql(LoadRslt(26).Value) & "',Yphk='" & EscSql(LoadRslt(27).Value) &
                               "',Nation='" & EscSql(LoadRslt(28).Value) & "',OaedCode='" & EscSql(LoadRslt(33).Value) & "',Xen1='" & EscSql(LoadRslt(34).Value) &
                               "',Xen2='" & EscSql(LoadRslt(35).Value) & "',ProgCode='" & EscSql(LoadRslt(36).Value) & "',PerCodeAlli='" & EscSql(LoadRslt(29).Value) &
                               "',KalCodeAlli='" & EscSql(LoadRslt(30).Value) & "',DimCodeAlli='" & EscSql(LoadRslt(31).Value) & "',KoinCodeAlli='" & EscSql(LoadRslt(32).Value) &
                               "',FlNameAn='" & EscSql(LoadRslt(37).Value) & "',FlNameAp='" & EscSql(LoadRslt(38).Value) & "',FlNameTr='" & EscSql(LoadRslt(39).Value) &
                               "',FlNameNe='" & EscSql(LoadRslt(40).Value) & "',EidCode='" & EscSql(LoadRslt(41).Value) & "',EantCode='" & EscSql(LoadRslt(42).Value) & "' Where Ccode='" & EscSql(LoadRslt(0).Value) &
                               "' And Ecode='" & EscSql(LoadRslt(1).Value) & "'", , CommandTypeEnum.adCmdText)

                ' ThOres1 takes column 61 and ThDays takes column 60, the reverse of their source
                ' order.
                MisCon.Execute("Update ErgRest Set ThCodProg='" & EscSql(LoadRslt(43).Value) & "',ThCodForea='" & EscSql(LoadRslt(44).Value) & "',Thflags='" & EscSql(LoadRslt(45).Value) & "',ThKayas='" & EscSql(LoadRslt(46).Value) &
                               "',ThantikEkp='" & EscSql(LoadRslt(47).Value) & "',ThHmlIxIEkp='" & EscSql(LoadRslt(48).Value) & "',ThMhnAnerg=" & CStr(LoadRslt(49).Value) &
                               ",Thepon='" & EscSql(LoadRslt(50).Value) & "',ThAfm='" & EscSql(LoadRslt(51).Value) & "',ThOdos='" & EscSql(LoadRslt(52).Value) & "',ThTk='" & EscSql(LoadRslt(53).Value) &
                               "',Ththlef='" & EscSql(LoadRslt(54).Value) & "',ThEmail='" & EscSql(LoadRslt(55).Value) & "',ThOres=" & CStr(LoadRslt(59).Value) & ",ThOres1=" & CStr(LoadRslt(61).Value) &
                               ",ThDays=" & CStr(LoadRslt(60).Value) & ",ThStart='" & EscSql(LoadRslt(56).Value) & "',ThEnd='" & EscSql(LoadRslt(57).Value) & "',ThIka='" & EscSql(LoadRslt(58).Value) &
                               "',AmKae='" & EscSql(LoadRslt(62).Value) & "',Ekat='" & EscSql(LoadRslt(63).Value) & "',Ebathmos='" & EscSql(LoadRslt(64).Value) & "',Ebic='" & EscSql(LoadRslt(65).Value) & "',Esymb=" & CStr(LoadRslt(66).Value) &
                               ",AmCode='" & EscSql(LoadRslt(67).Value) & "',EtopErg='" & EscSql(LoadRslt(68).Value) & "',PrXora='" & EscSql(LoadRslt(69).Value) & "',PrSxOnom='" & EscSql(LoadRslt(70).Value) & "',PrSxoli='" & EscSql(LoadRslt(71).Value) &
                               "',PrTmhma='" & EscSql(LoadRslt(72).Value) & "',PrEggr='" & EscSql(LoadRslt(73).Value) & "',Enflags='" & EscSql(LoadRslt(74).Value) & "',EprosTm=" & CStr(LoadRslt(75).Value) &
                               ",EsymbOr=" & CStr(LoadRslt(76).Value) & " Where Ccode='" & EscSql(LoadRslt(0).Value) & "' And Ecode='" & EscSql(LoadRslt(1).Value) & "'", , CommandTypeEnum.adCmdText)

                ' Here the counter and label are updated before MoveNext, unlike the other tables.
                ' The totals shown come out the same either way.
                RowNo = RowNo + 1
                Lbl.Text = "Μεταφορά ηλεκτρονικών στοιχείων εργαζομένων..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                LoadRslt.MoveNext()
            Loop
        End If
        LoadRslt.Close()

        RowNo = 0
        LoadRslt.Open("Select * From ErgDan", LoadCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            Progbar.Value = 0
            Progbar.Maximum = LoadRslt.RecordCount
            LoadRslt.MoveFirst()
            Do While Not LoadRslt.EOF()
                ' Every value after Ecode is an unquoted number, so a Null in any of columns 2 to
                ' 8 stops the transfer.
                MisCon.Execute("Insert Into ErgDan (Ccode,Ecode,Daa,Dposo,Ddosh,DstEt,DendEt,DstMon,DendMon) Values ('" & EscSql(LoadRslt(0).Value) & "','" & EscSql(LoadRslt(1).Value) & "'," &
                               CStr(LoadRslt(2).Value) & "," & CStr(LoadRslt(3).Value) & "," & CStr(LoadRslt(4).Value) & "," & CStr(LoadRslt(5).Value) & "," &
                               CStr(LoadRslt(6).Value) & "," & CStr(LoadRslt(7).Value) & "," & CStr(LoadRslt(8).Value) & ")", , CommandTypeEnum.adCmdText)
                LoadRslt.MoveNext()
                RowNo = RowNo + 1
                Lbl.Text = "Μεταφορά δανείων εργαζομένων..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                Progbar.Value = Progbar.Value + 1
            Loop
        End If
        LoadRslt.Close()

        RowNo = 0
        LoadRslt.Open("Select * From ErgAdia", LoadCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            Progbar.Value = 0
            Progbar.Maximum = LoadRslt.RecordCount
            LoadRslt.MoveFirst()
            Do While Not LoadRslt.EOF()
                ' Adate and Edate go through EscSql, so they are written as text in the current
                ' culture's date format.
                MisCon.Execute("Insert Into ErgAdia (Ccode,Ecode,AdType,Adate,Edate,Days) Values ('" & EscSql(LoadRslt(0).Value) & "','" & EscSql(LoadRslt(1).Value) & "'," & CStr(LoadRslt(2).Value) & ",'" & EscSql(LoadRslt(3).Value) & "','" &
                               EscSql(LoadRslt(4).Value) & "'," & CStr(LoadRslt(5).Value) & ")", , CommandTypeEnum.adCmdText)
                LoadRslt.MoveNext()
                RowNo = RowNo + 1
                Lbl.Text = "Μεταφορά αδειών εργαζομένων..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                Progbar.Value = Progbar.Value + 1
            Loop
        End If
        LoadRslt.Close()

        RowNo = 0
        LoadRslt.Open("Select * From ErgDates", LoadCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            Progbar.Value = 0
            Progbar.Maximum = LoadRslt.RecordCount
            LoadRslt.MoveFirst()
            Do While Not LoadRslt.EOF()
                ' Columns 6, 9 and 10 are unquoted numbers; every other value is quoted text. A
                ' column that changes between text and number must have its quoting changed to
                ' match.
                MisCon.Execute("Insert Into ErgDates (Ccode,Ecode,Dpros,Dapol,Dproyp,SymvDat,ApolTyp,Sxol,KatabApoz,OmadApol,ApolAit,EpidDat) Values ('" & EscSql(LoadRslt(0).Value) & "','" & EscSql(LoadRslt(1).Value) &
                               "','" & EscSql(LoadRslt(2).Value) & "','" & EscSql(LoadRslt(3).Value) & "','" & EscSql(LoadRslt(4).Value) & "','" & EscSql(LoadRslt(5).Value) & "'," &
                               CStr(LoadRslt(6).Value) & ",'" & EscSql(LoadRslt(7).Value) & "','" & EscSql(LoadRslt(8).Value) & "'," & CStr(LoadRslt(9).Value) & "," & CStr(LoadRslt(10).Value) & ",'" & EscSql(LoadRslt(11).Value) & "')", , CommandTypeEnum.adCmdText)
                LoadRslt.MoveNext()
                RowNo = RowNo + 1
                Lbl.Text = "Μεταφορά ημερομηνιών εργαζομένων..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                Progbar.Value = Progbar.Value + 1
            Loop
        End If
        LoadRslt.Close()

        RowNo = 0
        LoadRslt.Open("Select * From ErgEnerg", LoadCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            Progbar.Value = 0
            Progbar.Maximum = LoadRslt.RecordCount
            LoadRslt.MoveFirst()
            Do While Not LoadRslt.EOF()
                ' Columns 2 and 3 are quoted text and columns 4 to 9 are unquoted numbers.
                MisCon.Execute("Insert Into ErgEnerg (Ccode,Ecode,Dapenerg,Denerg,DpDays,DxDays,DpHours,DxHours,Dtype,Depan) Values ('" & EscSql(LoadRslt(0).Value) & "','" & EscSql(LoadRslt(1).Value) & "','" & EscSql(LoadRslt(2).Value) & "','" & EscSql(LoadRslt(3).Value) &
                               "'," & CStr(LoadRslt(4).Value) & "," & CStr(LoadRslt(5).Value) & "," & CStr(LoadRslt(6).Value) & "," & CStr(LoadRslt(7).Value) &
                               "," & CStr(LoadRslt(8).Value) & "," & CStr(LoadRslt(9).Value) & ")", , CommandTypeEnum.adCmdText)
                LoadRslt.MoveNext()
                RowNo = RowNo + 1
                Lbl.Text = "Μεταφορά ημερομηνιών εργαζομένων..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                Progbar.Value = Progbar.Value + 1
            Loop
        End If
        LoadRslt.Close()

        RowNo = 0
        LoadRslt.Open("Select * From ErgRstAd", LoadCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            Progbar.Value = 0
            Progbar.Maximum = LoadRslt.RecordCount
            LoadRslt.MoveFirst()
            Do While Not LoadRslt.EOF()
                ' Eetos and the four day and hour balances are unquoted, so none of them may be
                ' Null in the source.
                MisCon.Execute("Insert Into ErgRstAd (Ccode,Ecode,Eetos,AdDays,EaDays,AdHour,EaHour) Values ('" & EscSql(LoadRslt(0).Value) & "','" & EscSql(LoadRslt(1).Value) &
                               "'," & CStr(LoadRslt(2).Value) & "," & CStr(LoadRslt(3).Value) & "," & CStr(LoadRslt(4).Value) & "," & CStr(LoadRslt(5).Value) &
                               "," & CStr(LoadRslt(6).Value) & ")", , CommandTypeEnum.adCmdText)
                LoadRslt.MoveNext()
                RowNo = RowNo + 1
                Lbl.Text = "Μεταφορά υπολοίπων αδειών εργαζομένων..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                Progbar.Value = Progbar.Value + 1
            Loop
        End If
        LoadRslt.Close()

        RowNo = 0
        LoadRslt.Open("Select * From ErgPlhr", LoadCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            Progbar.Value = 0
            Progbar.Maximum = LoadRslt.RecordCount
            LoadRslt.MoveFirst()
            Do While Not LoadRslt.EOF()
                MisCon.Execute("Insert Into ErgPlhr (Ccode,Ecode,Petos,Pplhr,PproPlhr,Pmon) Values ('" & EscSql(LoadRslt(0).Value) & "','" & EscSql(LoadRslt(1).Value) & "'," & CStr(LoadRslt(2).Value) & "," &
                               CStr(LoadRslt(3).Value) & "," & CStr(LoadRslt(4).Value) & "," & CStr(LoadRslt(5).Value) & ")", , CommandTypeEnum.adCmdText)
                LoadRslt.MoveNext()
                RowNo = RowNo + 1
                Lbl.Text = "Μεταφορά πληρωμών εργαζομένων..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                Progbar.Value = Progbar.Value + 1
            Loop
        End If
        LoadRslt.Close()

        RowNo = 0
        LoadRslt.Open("Select * From ErgIst", LoadCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            Progbar.Value = 0
            Progbar.Maximum = LoadRslt.RecordCount
            LoadRslt.MoveFirst()
            Do While Not LoadRslt.EOF()
                MisCon.Execute("Insert Into ErgIst (Ccode,Ecode,Ietos,Imon,Iapod,Ihours,Isymb,Ittekm,Iatekm,Iorario) Values ('" & EscSql(LoadRslt(0).Value) & "','" & EscSql(LoadRslt(1).Value) & "'," & CStr(LoadRslt(2).Value) & "," &
                               CStr(LoadRslt(3).Value) & "," & CStr(LoadRslt(4).Value) & "," & CStr(LoadRslt(5).Value) & "," & CStr(LoadRslt(6).Value) & "," &
                               CStr(LoadRslt(7).Value) & "," & CStr(LoadRslt(8).Value) & ",'" & EscSql(LoadRslt(9).Value) & "')", , CommandTypeEnum.adCmdText)
                LoadRslt.MoveNext()
                RowNo = RowNo + 1
                Lbl.Text = "Μεταφορά ιστορικών εργαζομένων..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                Progbar.Value = Progbar.Value + 1
            Loop
        End If
        LoadRslt.Close()

        RowNo = 0
        LoadRslt.Open("Select * From ErgAuto", LoadCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            Progbar.Value = 0
            Progbar.Maximum = LoadRslt.RecordCount
            LoadRslt.MoveFirst()
            Do While Not LoadRslt.EOF()
                ' AutAxia, AutEisod and AutKlm are unquoted numbers. AutFrst is quoted text.
                MisCon.Execute("Insert Into ErgAuto (Ccode,Ecode,AutPer,AutDat1,AutDat2,AutAxia,AutEisod,AutFrst,AutKlm) Values ('" & EscSql(LoadRslt(0).Value) & "','" & EscSql(LoadRslt(1).Value) & "','" & EscSql(LoadRslt(2).Value) & "','" & EscSql(LoadRslt(3).Value) &
                               "','" & EscSql(LoadRslt(4).Value) & "'," & CStr(LoadRslt(5).Value) & "," & CStr(LoadRslt(6).Value) & ",'" & EscSql(LoadRslt(7).Value) & "'," & CStr(LoadRslt(8).Value) & ")", , CommandTypeEnum.adCmdText)
                LoadRslt.MoveNext()
                RowNo = RowNo + 1
                Lbl.Text = "Μεταφορά αυτοκινήτων εργαζομένων..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                Progbar.Value = Progbar.Value + 1
            Loop
        End If
        LoadRslt.Close()

        RowNo = 0
        ' Report has no Ccode or Ecode, so saved reports are copied whole rather than per company.
        LoadRslt.Open("Select * From Report", LoadCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            Progbar.Value = 0
            Progbar.Maximum = LoadRslt.RecordCount
            LoadRslt.MoveFirst()
            Do While Not LoadRslt.EOF()
                ' Rsort is the only unquoted value in this row.
                MisCon.Execute("Insert Into Report (Rcode,Rper,Rtitle,Rsort,Rflds) Values ('" & EscSql(LoadRslt(0).Value) & "','" & EscSql(LoadRslt(1).Value) & "','" & EscSql(LoadRslt(2).Value) & "'," & CStr(LoadRslt(3).Value) & ",'" & EscSql(LoadRslt(4).Value) & "')", , CommandTypeEnum.adCmdText)
                LoadRslt.MoveNext()
                RowNo = RowNo + 1
                Lbl.Text = "Μεταφορά reports..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                Progbar.Value = Progbar.Value + 1
            Loop
        End If
        LoadRslt.Close()

    End Sub

End Class
