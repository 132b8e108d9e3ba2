' Copies employee data from the source connection LoadCon into the target connection MisCon, one
' table at a time: first Ergaz, then the employee tables that share its Ccode and Ecode keys, and
' Report last. Each pass opens the shared recordset LoadRslt on Select * from one table, walks it
' row by row, and builds literal SQL text that it runs on MisCon, so source values are chosen by
' column position rather than by name. EscSql prepares values for quoted text positions and SqlNum
' for unquoted numeric ones, while many numeric positions use CStr directly. RowNo, Lbl and
' Progbar report progress, and LoadRslt must be closed after each pass before it is reopened on
' the next table.
Imports ADODB
Partial Public Class RdbmsObj
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Makes a value fit inside a single-quoted SQL literal. Concatenating with an empty string
    ''' turns a Null into an empty string, and each single quote is doubled, so it's becomes it''s.
    ''' Dates and numbers reach the text through default string conversion, so their form follows
    ''' the current culture, unlike SqlNum. The caller supplies the surrounding quotes.
    ''' </summary>
    Private Shared Function EscSql(ByVal Value As Object) As String
        Return Replace(CStr(Value & ""), "'", "''")
    End Function

    ''' <summary>
    ''' Formats a value for an unquoted numeric SQL position: Null stays Null, anything else is
    ''' written in the invariant culture so a decimal point is always a dot.
    ''' </summary>
    Private Shared Function SqlNum(ByVal Value As Object) As String
        ' A Null source value becomes the SQL keyword Null so the column receives a real Null.
        ' Without this check Convert.ToString would return an empty string for DBNull and leave a
        ' gap such as Eoikokat=, in the statement.
        If IsDBNull(Value) Then Return "Null"
        ' Example: a Double 1234.5 gives 1234.5 even when the current culture writes 1234,5.
        ' Inside an unquoted value list, the comma form would read as two separate values.
        Return Convert.ToString(Value, System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Takes no parameters and returns nothing; all its state comes from class fields. The passes
    ''' run in a fixed order. Any exception from Open or Execute leaves the method at once: rows
    ''' already written to MisCon stay, later tables are not copied, and LoadRslt is left open
    ''' because its Close is not reached.
    ''' </summary>
    Private Sub LoadErgazTbl()

        ' RowNo counts the rows copied in the current pass. It is reset before each table so the
        ' label count starts again from the first row.
        RowNo = 0
        ' A keyset cursor is used because ADO reports RecordCount for it, while a forward-only
        ' cursor reports -1. That count drives both the empty check and the progress bar maximum.
        ' Because of Select *, LoadRslt(n) is the nth column in the source table's own column
        ' order, so every index below depends on that order.
        LoadRslt.Open("Select * From Ergaz", LoadCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        ' An empty table skips the loop, and Progbar and Lbl keep whatever the previous step left
        ' in them.
        If LoadRslt.RecordCount > 0 Then
            ' Value is reset before Maximum is set, so the bar starts empty for this table.
            Progbar.Value = 0
            ' Maximum equals the source row count, and each row adds one to Value, so the bar
            ' fills exactly when the last row is copied. For example, 120 rows give Maximum 120
            ' and Value 120 at the end. A keyset cursor fixes its membership at Open, so rows
            ' added to the source later are not counted.
            Progbar.Maximum = LoadRslt.RecordCount
            ' The loop advances only through MoveNext, so it starts from an explicit move to the
            ' first record.
            LoadRslt.MoveFirst()
            ' Each source row becomes four statements on MisCon: one Insert with the keys and two
            ' trimmed text columns, then three Updates that spread the remaining columns over rows
            ' matched by the same Ccode and Ecode. Source columns are not taken in index order;
            ' for example, column 154 is written as Eonoma1 right after column 3. Values passed
            ' through CStr before escaping, such as columns 160 and 165 to 167, raise an error on
            ' Null. Values handed straight to EscSql become empty strings instead.
            Do While Not LoadRslt.EOF()

                ' The Insert must run first. The three Updates that follow match on Ccode and
                ' Ecode and change nothing if this row is missing. A Null in column 128 or 129 is
                ' stored as an empty string.
                MisCon.Execute("Insert Into Ergaz (Ccode,Ecode,ExOraria,Eroloi) Values ('" & EscSql(LoadRslt(0).Value) & "','" & EscSql(LoadRslt(1).Value) &
                               "','" & EscSql(Trim(LoadRslt(128).Value & "")) & "','" & EscSql(Trim(LoadRslt(129).Value & "")) & "')", , CommandTypeEnum.adCmdText)

                ' Numeric columns go in unquoted through SqlNum, which writes Null for a Null
                ' source value. Text columns go through EscSql and are quoted. If MisCon
                ' already holds more than one row with this Ccode and Ecode, each Update writes to
                ' all of them.
                MisCon.Execute("Update Ergaz Set Eepon='" & EscSql(LoadRslt(2).Value) & "',Eonoma='" & EscSql(LoadRslt(3).Value) & "',Eonoma1='" & EscSql(LoadRslt(154).Value) & "',EeponPat='" & EscSql(LoadRslt(4).Value) &
                               "',EonomPat='" & EscSql(LoadRslt(5).Value) & "',EeponMht='" & EscSql(LoadRslt(6).Value) & "',EonomMht='" & EscSql(LoadRslt(7).Value) & "',Etaft='" & EscSql(LoadRslt(8).Value) &
                               "',EtoposGen='" & EscSql(LoadRslt(9).Value) & "',Eodos='" & EscSql(LoadRslt(10).Value) & "',Earithm='" & EscSql(LoadRslt(11).Value) & "',Epolh='" & EscSql(LoadRslt(12).Value) &
                               "',Etk='" & EscSql(LoadRslt(13).Value) & "',Ethl1='" & EscSql(LoadRslt(14).Value) & "',Ethl2='" & EscSql(LoadRslt(15).Value) & "',EgramGnos='" & EscSql(LoadRslt(16).Value) &
                               "',Eyphk='" & EscSql(LoadRslt(17).Value) & "',EhmGenDt='" & EscSql(LoadRslt(18).Value) & "',Eoikokat=" & SqlNum(LoadRslt(19).Value) & ",Egenos=" & SqlNum(LoadRslt(20).Value) &
                               ",EcostCod='" & EscSql(LoadRslt(21).Value) & "',EcostPos1=" & SqlNum(LoadRslt(22).Value) & ",EcostPos2=" & SqlNum(LoadRslt(23).Value) & ",EcostPos3=" & SqlNum(LoadRslt(24).Value) &
                               ",EcostPos4=" & SqlNum(LoadRslt(25).Value) & ",ElogPlhr='" & EscSql(LoadRslt(26).Value) & "',ElogProk='" & EscSql(LoadRslt(27).Value) & "',ElogDan='" & EscSql(LoadRslt(28).Value) &
                               "',Esxolia='" & EscSql(LoadRslt(29).Value) & "',Ekathg='" & EscSql(LoadRslt(30).Value) & "',Etrap='" & EscSql(LoadRslt(31).Value) & "',EtrapLog='" & EscSql(LoadRslt(32).Value) &
                               "',EtrapYpo='" & EscSql(LoadRslt(33).Value) & "',Tsmede01=" & SqlNum(LoadRslt(155).Value) &
                               ",Tsmede02=" & SqlNum(LoadRslt(156).Value) & ",Tsmede03=" & SqlNum(LoadRslt(157).Value) & ",Tsmede04=" & SqlNum(LoadRslt(158).Value) & ",Tsmede05=" & SqlNum(LoadRslt(159).Value) &
                               ",EariMhtr1='" & EscSql(CStr(LoadRslt(160).Value)) & "',Ewarn='" & EscSql(LoadRslt(34).Value) & "',EwarnDt='" & EscSql(LoadRslt(35).Value) & "',EwarnMon='" & EscSql(LoadRslt(36).Value) &
                               "',EtekaKad='" & EscSql(LoadRslt(171).Value) & "' Where Ccode='" & EscSql(LoadRslt(0).Value) & "' And Ecode='" & EscSql(LoadRslt(1).Value) & "'", , CommandTypeEnum.adCmdText)

                ' Columns 130, 136 and 137 are trimmed through CType, so a Null in any of them
                ' raises an error. Column 148 is not written here; the next
                ' Update stores it as EergStart.
                MisCon.Execute("Update Ergaz Set Eoikodom=" & SqlNum(LoadRslt(37).Value) & ",Etriet=" & SqlNum(LoadRslt(38).Value) & ",Ekyliom=" & SqlNum(LoadRslt(39).Value) &
                               ",Eypo='" & EscSql(LoadRslt(40).Value) & "',Efoto='" & EscSql(LoadRslt(41).Value) & "',Evitae='" & EscSql(LoadRslt(42).Value) & "',Eafm='" & EscSql(LoadRslt(43).Value) &
                               "',Edoy='" & EscSql(LoadRslt(44).Value) & "',Etekna=" & SqlNum(LoadRslt(45).Value) & ",EsyntFmy=" & SqlNum(LoadRslt(46).Value) & ",Echild=" & SqlNum(LoadRslt(47).Value) &
                               ",EaaOaed='" & EscSql(LoadRslt(48).Value) & "',EaaAnhl='" & EscSql(LoadRslt(49).Value) & "',EaaAlod='" & EscSql(LoadRslt(50).Value) & "',Eekath=" & SqlNum(LoadRslt(51).Value) &
                               ",EyperTekm=" & SqlNum(LoadRslt(52).Value) & ",EyperCalc=" & SqlNum(LoadRslt(53).Value) &
                               ",Eprokat=" & SqlNum(LoadRslt(54).Value) & ",Ekad='" & EscSql(LoadRslt(55).Value) &
                               "',EkadEid='" & EscSql(LoadRslt(56).Value) & "',EasfHm=" & SqlNum(LoadRslt(57).Value) & ",EypalOrom=" & SqlNum(LoadRslt(58).Value) & ",Eepag='" & EscSql(LoadRslt(59).Value) &
                               "',EtamCod='" & EscSql(LoadRslt(60).Value) & "',EariMhtr='" & EscSql(LoadRslt(61).Value) & "',Eamk='" & EscSql(LoadRslt(62).Value) & "',EeidAsf='" & EscSql(LoadRslt(63).Value) &
                               "',Eperiod='" & EscSql(LoadRslt(64).Value) & "',Eorario='" & EscSql(LoadRslt(65).Value) & "',EorioAsf=" & SqlNum(LoadRslt(66).Value) & ",EeisfTekm=" & SqlNum(LoadRslt(67).Value) &
                               ",EamoibTekm=" & SqlNum(LoadRslt(68).Value) & ",EasfKlash=" & SqlNum(LoadRslt(69).Value) & ",Eepox=" & SqlNum(LoadRslt(70).Value) & ",Eeee=" & SqlNum(LoadRslt(71).Value) &
                               ",Emee=" & SqlNum(LoadRslt(72).Value) & ",Eprosayx=" & SqlNum(LoadRslt(73).Value) &
                               ",EactSymb=" & SqlNum(LoadRslt(74).Value) & ",Eentoli='" & EscSql(Trim(CType(LoadRslt(130).Value, String))) & "',EstProg='" & EscSql(Trim(CType(LoadRslt(136).Value, String))) &
                               "',EendProg='" & EscSql(Trim(CType(LoadRslt(137).Value, String))) & "',Efmy=" & SqlNum(LoadRslt(138).Value) & ",Eapd=" & SqlNum(LoadRslt(139).Value) &
                               ",Efor=" & SqlNum(LoadRslt(140).Value) & ",Eorism=" & SqlNum(LoadRslt(141).Value) & ",Efile1='" & EscSql(LoadRslt(142).Value) & "',Efile2='" & EscSql(LoadRslt(143).Value) &
                               "',EeisfAll=" & SqlNum(LoadRslt(144).Value) & ",EorMhn=" & SqlNum(LoadRslt(145).Value) & ",EorEtos=" & SqlNum(LoadRslt(146).Value) &
                               ",Edaskal=" & SqlNum(LoadRslt(147).Value) &
                               ",Eaitia=" & SqlNum(LoadRslt(149).Value) & ",EwrkArg=" & SqlNum(LoadRslt(150).Value) & ",Emoto='" & EscSql(LoadRslt(168).Value) & "',Eown=" & SqlNum(LoadRslt(169).Value) &
                               ",EsynErg=" & SqlNum(LoadRslt(170).Value) & " Where Ccode='" & EscSql(LoadRslt(0).Value) & "' And Ecode='" & EscSql(LoadRslt(1).Value) & "'", , CommandTypeEnum.adCmdText)

                ' ExOraria is written again here from column 128, trimmed the same way as in the
                ' Insert.
                MisCon.Execute("Update Ergaz Set Escode='" & EscSql(LoadRslt(75).Value) & "',Espin='" & EscSql(LoadRslt(76).Value) &
                               "',Esepid='" & EscSql(LoadRslt(77).Value) & "',Esypol='" & EscSql(LoadRslt(78).Value) & "',Emk=" & SqlNum(LoadRslt(79).Value) & ",EsymbStart='" & EscSql(LoadRslt(80).Value) &
                               "',EergStart='" & EscSql(LoadRslt(148).Value) & "',EepidCod='" & EscSql(LoadRslt(81).Value) & "',EepidPoso1=" & SqlNum(LoadRslt(82).Value) &
                               ",EepidPoso2=" & SqlNum(LoadRslt(83).Value) & ",EepidPoso3=" & SqlNum(LoadRslt(84).Value) & ",EepidPoso4=" & SqlNum(LoadRslt(85).Value) & ",EepidPoso5=" & SqlNum(LoadRslt(86).Value) &
                               ",Eplhres=" & SqlNum(LoadRslt(87).Value) & ",Efull=" & SqlNum(LoadRslt(88).Value) &
                               ",Eweek=" & SqlNum(LoadRslt(89).Value) & ",Ehours=" & SqlNum(LoadRslt(90).Value) & ",EgenProyp=" & SqlNum(LoadRslt(91).Value) & ",EkladProyp=" & SqlNum(LoadRslt(92).Value) &
                               ",EapolProyp=" & SqlNum(LoadRslt(93).Value) & ",EsumDays=" & SqlNum(LoadRslt(94).Value) & ",Eepid='" & EscSql(LoadRslt(95).Value) &
                               "',EepidAxia=" & SqlNum(LoadRslt(96).Value) & ",EstEt=" & SqlNum(LoadRslt(97).Value) & ",EendEt=" & SqlNum(LoadRslt(98).Value) &
                               ",EstMhn=" & SqlNum(LoadRslt(99).Value) & ",EendMhn=" & SqlNum(LoadRslt(100).Value) & ",Emin=" & SqlNum(LoadRslt(101).Value) &
                               ",Emax=" & SqlNum(LoadRslt(102).Value) & ",EcalcType=" & SqlNum(LoadRslt(103).Value) & ",Pperiod='" & EscSql(LoadRslt(104).Value) &
                               "',Phmeres=" & SqlNum(LoadRslt(105).Value) & ",Pdays=" & SqlNum(LoadRslt(106).Value) & ",Phours01=" & SqlNum(LoadRslt(107).Value) &
                               ",Phours02=" & SqlNum(LoadRslt(108).Value) & ",Phours03=" & SqlNum(LoadRslt(109).Value) & ",Phours04=" & SqlNum(LoadRslt(110).Value) &
                               ",Phours05=" & SqlNum(LoadRslt(111).Value) & ",Phours06=" & SqlNum(LoadRslt(112).Value) & ",Phours07=" & SqlNum(LoadRslt(113).Value) &
                               ",Phours08=" & SqlNum(LoadRslt(114).Value) & ",Phours09=" & SqlNum(LoadRslt(115).Value) & ",Phours10=" & SqlNum(LoadRslt(116).Value) &
                               ",Phours11=" & SqlNum(LoadRslt(117).Value) & ",Phours12=" & SqlNum(LoadRslt(118).Value) & ",Ptakt='" & EscSql(LoadRslt(119).Value) &
                               "',PhoursSyn1=" & SqlNum(LoadRslt(120).Value) & ",PhoursSyn2=" & SqlNum(LoadRslt(121).Value) & ",PhoursSyn3=" & SqlNum(LoadRslt(122).Value) &
                               ",PhoursSyn4=" & SqlNum(LoadRslt(123).Value) & ",LastUpd='" & EscSql(LoadRslt(124).Value) & "',Eeidik='" & EscSql(LoadRslt(125).Value) &
                               "',Phour=" & SqlNum(LoadRslt(126).Value) & ",EapolTyp=" & SqlNum(LoadRslt(127).Value) & ",ExOraria='" & EscSql(Trim(LoadRslt(128).Value & "")) & "',Etsmede=" & SqlNum(LoadRslt(131).Value) &
                               ",EdtAlod='" & EscSql(LoadRslt(132).Value) & "',ErolCod='" & EscSql(LoadRslt(133).Value) &
                               "',Eapok=" & SqlNum(LoadRslt(134).Value) & ",Ebard='" & EscSql(LoadRslt(135).Value) &
                               "',EapodType=" & SqlNum(LoadRslt(151).Value) & ",Exart=" & SqlNum(LoadRslt(152).Value) & ",E45=" & SqlNum(LoadRslt(153).Value) &
                               ",EapodType2=" & SqlNum(LoadRslt(161).Value) & ",Egdbr=" & SqlNum(LoadRslt(162).Value) & ",E4690=" & SqlNum(LoadRslt(163).Value) &
                               ",EergTyp=" & SqlNum(LoadRslt(164).Value) & ",DkadEid='" & EscSql(CStr(LoadRslt(165).Value)) & "',Eship='" & EscSql(CStr(LoadRslt(166).Value)) &
                               "',Exora='" & EscSql(CStr(LoadRslt(167).Value)) & "' Where Ccode='" & EscSql(LoadRslt(0).Value) & "' And Ecode='" & EscSql(LoadRslt(1).Value) & "'", , CommandTypeEnum.adCmdText)
                ' MoveNext comes before the counter and label update, so RowNo counts rows already
                ' written. After the last row, EOF becomes true and the loop ends.
                LoadRslt.MoveNext()
                RowNo = RowNo + 1
                ' The label shows rows done over the total, for example 3/120 after the third row.
                ' Refresh repaints the label immediately instead of waiting for the form's next
                ' paint.
                Lbl.Text = "Μεταφορά εργαζομένων..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                Progbar.Value = Progbar.Value + 1
            Loop
        End If
        ' LoadRslt is shared by every pass, so it is closed here before Open is called on it again
        ' for the next table. ADO does not allow Open on a recordset that is already open.
        LoadRslt.Close()

        RowNo = 0
        LoadRslt.Open("Select * From ErgRest", LoadCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            ' Rowcnt is a running total, and this is the only place in this method that adds to
            ' it. It grows by the table's full row count at once rather than row by row. Progbar
            ' is neither reset nor advanced during this pass, so it keeps the value from the Ergaz
            ' pass.
            Rowcnt = Rowcnt + LoadRslt.RecordCount
            LoadRslt.MoveFirst()
            Do While Not LoadRslt.EOF
                ' The Insert creates the row from Ccode and Ecode alone. The two Updates that
                ' follow fill in every other column by matching those keys, so they must run after
                ' it and change nothing if the Insert did not produce the row.
                MisCon.Execute("Insert Into ErgRest (Ccode,Ecode) Values('" & EscSql(LoadRslt(0).Value) & "','" & EscSql(LoadRslt(1).Value) & "')", , CommandTypeEnum.adCmdText)

                ' Text columns go through EscSql. EantKatHour, EantKatEtos and Especial take
                ' columns 17, 18 and 22 unquoted through CStr, so a Null in any of them raises an
                ' error before the statement runs. Columns 29 to 32 appear after 33 to 36 in the
                ' SQL, so statement order is not source order.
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

                ' Columns 59 to 61 are crossed: 59 goes to ThOres, 61 to ThOres1 and 60 to ThDays.
                ' The numeric columns 49, 59, 60, 61, 66, 75 and 76 go in unquoted through CStr,
                ' so each of them needs a non-Null source value.
                MisCon.Execute("Update ErgRest Set ThCodProg='" & EscSql(LoadRslt(43).Value) & "',ThCodForea='" & EscSql(LoadRslt(44).Value) & "',Thflags='" & EscSql(LoadRslt(45).Value) & "',ThKayas='" & EscSql(LoadRslt(46).Value) &
                               "',ThantikEkp='" & EscSql(LoadRslt(47).Value) & "',ThHmlIxIEkp='" & EscSql(LoadRslt(48).Value) & "',ThMhnAnerg=" & CStr(LoadRslt(49).Value) &
                               ",Thepon='" & EscSql(LoadRslt(50).Value) & "',ThAfm='" & EscSql(LoadRslt(51).Value) & "',ThOdos='" & EscSql(LoadRslt(52).Value) & "',ThTk='" & EscSql(LoadRslt(53).Value) &
                               "',Ththlef='" & EscSql(LoadRslt(54).Value) & "',ThEmail='" & EscSql(LoadRslt(55).Value) & "',ThOres=" & CStr(LoadRslt(59).Value) & ",ThOres1=" & CStr(LoadRslt(61).Value) &
                               ",ThDays=" & CStr(LoadRslt(60).Value) & ",ThStart='" & EscSql(LoadRslt(56).Value) & "',ThEnd='" & EscSql(LoadRslt(57).Value) & "',ThIka='" & EscSql(LoadRslt(58).Value) &
                               "',AmKae='" & EscSql(LoadRslt(62).Value) & "',Ekat='" & EscSql(LoadRslt(63).Value) & "',Ebathmos='" & EscSql(LoadRslt(64).Value) & "',Ebic='" & EscSql(LoadRslt(65).Value) & "',Esymb=" & CStr(LoadRslt(66).Value) &
                               ",AmCode='" & EscSql(LoadRslt(67).Value) & "',EtopErg='" & EscSql(LoadRslt(68).Value) & "',PrXora='" & EscSql(LoadRslt(69).Value) & "',PrSxOnom='" & EscSql(LoadRslt(70).Value) & "',PrSxoli='" & EscSql(LoadRslt(71).Value) &
                               "',PrTmhma='" & EscSql(LoadRslt(72).Value) & "',PrEggr='" & EscSql(LoadRslt(73).Value) & "',Enflags='" & EscSql(LoadRslt(74).Value) & "',EprosTm=" & CStr(LoadRslt(75).Value) &
                               ",EsymbOr=" & CStr(LoadRslt(76).Value) & " Where Ccode='" & EscSql(LoadRslt(0).Value) & "' And Ecode='" & EscSql(LoadRslt(1).Value) & "'", , CommandTypeEnum.adCmdText)

                ' Here the counter and label are updated before MoveNext, unlike the other passes,
                ' but the count shown is the same.
                RowNo = RowNo + 1
                Lbl.Text = "Μεταφορά ηλεκτρονικών στοιχείων εργαζομένων..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                LoadRslt.MoveNext()
            Loop
        End If
        LoadRslt.Close()

        RowNo = 0
        ' From here on, each pass writes exactly one Insert per source row, with no follow-up
        ' Updates, and resets Progbar to the new table's row count.
        LoadRslt.Open("Select * From ErgDan", LoadCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            Progbar.Value = 0
            Progbar.Maximum = LoadRslt.RecordCount
            LoadRslt.MoveFirst()
            Do While Not LoadRslt.EOF()
                ' Every value after Ecode is an unquoted number, written through SqlNum in the
                ' invariant culture, so a decimal point stays a dot. These columns are NOT NULL,
                ' so a Null in any of columns 2 to 8 still stops the transfer.
                MisCon.Execute("Insert Into ErgDan (Ccode,Ecode,Daa,Dposo,Ddosh,DstEt,DendEt,DstMon,DendMon) Values ('" & EscSql(LoadRslt(0).Value) & "','" & EscSql(LoadRslt(1).Value) & "'," &
                               SqlNum(LoadRslt(2).Value) & "," & SqlNum(LoadRslt(3).Value) & "," & SqlNum(LoadRslt(4).Value) & "," & SqlNum(LoadRslt(5).Value) & "," &
                               SqlNum(LoadRslt(6).Value) & "," & SqlNum(LoadRslt(7).Value) & "," & SqlNum(LoadRslt(8).Value) & ")", , CommandTypeEnum.adCmdText)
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
                ' AdType and Days, taken from columns 2 and 5, go in unquoted through CStr and
                ' must not be Null. The two date columns 3 and 4 are quoted text through EscSql,
                ' so a date value is written in the current culture's format.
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
                ' Columns 6, 9 and 10 become the unquoted ApolTyp, OmadApol and ApolAit, and any
                ' of them raises an error on Null. Every other value, including the date columns
                ' Dpros, Dapol, Dproyp, SymvDat and EpidDat, is quoted text.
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
                ' Columns 2 and 3 are quoted text. Columns 4 to 9 are unquoted numbers through
                ' CStr, mapped in order to DpDays, DxDays, DpHours, DxHours, Dtype and Depan, so a
                ' Null in any of them raises an error.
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
                ' Every value after the two keys is numeric: columns 2 to 6 map in order to Eetos,
                ' AdDays, EaDays, AdHour and EaHour, unquoted through CStr.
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
                ' Columns 2 to 5 go unquoted, in order, to Petos, Pplhr, PproPlhr and Pmon.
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
                ' Columns 2 to 8 are unquoted numbers through CStr. Column 9, Iorario, is the only
                ' quoted value after the keys.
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
                ' AutAxia, AutEisod and AutKlm take columns 5, 6 and 8 unquoted. AutPer, the two
                ' date columns and AutFrst are quoted text.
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
        LoadRslt.Open("Select * From Report", LoadCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            Progbar.Value = 0
            Progbar.Maximum = LoadRslt.RecordCount
            LoadRslt.MoveFirst()
            Do While Not LoadRslt.EOF()
                ' Report rows are not keyed by Ccode and Ecode. Rcode, Rper, Rtitle and Rflds are
                ' quoted, and only Rsort, from column 3, is an unquoted number that must not be
                ' Null.
                MisCon.Execute("Insert Into Report (Rcode,Rper,Rtitle,Rsort,Rflds) Values ('" & EscSql(LoadRslt(0).Value) & "','" & EscSql(LoadRslt(1).Value) & "','" & EscSql(LoadRslt(2).Value) & "'," & CStr(LoadRslt(3).Value) & ",'" & EscSql(LoadRslt(4).Value) & "')", , CommandTypeEnum.adCmdText)
                LoadRslt.MoveNext()
                RowNo = RowNo + 1
                Lbl.Text = "Μεταφορά reports..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                Progbar.Value = Progbar.Value + 1
            Loop
        End If
        ' Closing here leaves LoadRslt closed and ready for whatever opens it next.
        LoadRslt.Close()

    End Sub

End Class
