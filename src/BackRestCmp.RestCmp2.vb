' Copies employee data for the company code in Ccode from the restored backup connection into the
' main connection MisCon, adding only rows whose key is not already there. RestCmp2 walks seven
' tables in a fixed order (Ergaz, ErgRest, ErgDan, ErgDates, ErgEnerg, ErgPlhr, ErgIst), and each
' follows the same shape: read every backup row for the company through RstRslt(0), probe MisCon
' for that row's key through RstRslt(1), and insert only when the probe comes back empty. SqlText
' quotes every text value placed in the generated SQL. The two recordsets, the status label, the
' progress bar and the running row total are shared with the other restore steps, which RestAllCmp
' calls one after another.
Option Strict Off
Option Explicit On
Partial Public Class BackRestCmp
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Turns a field value into text for a single-quoted SQL literal: Nothing and DBNull become an
	''' empty string, and each apostrophe is doubled, so a'b becomes a''b and the literal stays
	''' closed. Only text literals go through it; numeric columns below are concatenated with CStr
	''' and no quotes.
	''' </summary>
	Private Function SqlText(ByVal Value As Object) As String
		If Value Is Nothing OrElse IsDBNull(Value) Then Return ""
		Return Replace(CStr(Value), "'", "''")
	End Function
	
	Private Sub RestCmp2(ByVal RestCon As ADODB.Connection, ByRef Rowcnt As Integer)
		
		' Set Dateformat dmy is a SQL Server statement and is sent only when Appl.AccSql is 1, so
		' that date values written below as quoted text are read day first on that connection.
		If Appl.AccSql = 1 Then MisCon.Execute("Set Dateformat dmy", , ADODB.CommandTypeEnum.adCmdText)
		
		' The label is refreshed at once because the loop below does not reach DoEvents until the
		' whole table has been copied.
		Lbl(1).Text = "Μεταφορά εργαζομένων..."
		Lbl(1).Refresh()
		
		' Select * makes every Fields(n) index below positional: n is the n-th column of the
		' backup table, so the backup's column order must match the mapping used in the statements
		' that follow.
		RstRslt(0).Open("Select * From Ergaz Where Ccode='" & SqlText(Trim(Ccode.Text)) & "'", RestCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
		' An empty result skips the loop entirely; the Do ... Loop Until form would otherwise run
		' once and read fields with no current row.
		If RstRslt(0).RecordCount > 0 Then
			' The whole backup count is added before any probing, so Rowcnt also counts rows that
			' are later skipped because they already exist in MisCon.
			Rowcnt = Rowcnt + RstRslt(0).RecordCount
			RstRslt(0).MoveFirst()
			Do 
				' Existence probe against MisCon on the Ergaz key, company code (field 0) plus
				' employee code (field 1); the RecordCount of this keyset cursor decides whether
				' the row is new.
				RstRslt(1).Open("Select Ccode From Ergaz Where Ccode='" & SqlText(RstRslt(0).Fields(0).Value) & "' And Ecode='" & SqlText(RstRslt(0).Fields(1).Value) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
				' An employee already present is left untouched; none of its data in MisCon is
				' overwritten from the backup.
				If RstRslt(1).RecordCount > 0 Then
				Else
					' Creates the row with the two key columns plus ExOraria and Eroloi from
					' fields 128 and 129. The three Updates that follow find it by the same Ccode
					' and Ecode, so this Insert must run first or they would change nothing.
					MisCon.Execute("Insert Into Ergaz (Ccode,Ecode,ExOraria,Eroloi) Values ('" & SqlText(RstRslt(0).Fields(0).Value) & "','" & SqlText(RstRslt(0).Fields(1).Value) & "','" & SqlText(RstRslt(0).Fields(128).Value) & "','" & SqlText(Trim(RstRslt(0).Fields(129).Value)) & "')", , ADODB.CommandTypeEnum.adCmdText)
					' First of three Updates that fill the rest of the new employee row. Backup
					' fields are not taken in index order: Eonoma1 comes from field 154, Tsmede01
					' to Tsmede05 from fields 155 to 159 and EtekaKad from field 171. Numeric
					' columns go through CStr without quotes, so a null in one of them raises an
					' error that leaves this method and lands in the handler of RestAllCmp.
					MisCon.Execute("Update Ergaz Set Eepon='" & SqlText(RstRslt(0).Fields(2).Value) & "',Eonoma='" & SqlText(RstRslt(0).Fields(3).Value) & "',Eonoma1='" & SqlText(RstRslt(0).Fields(154).Value) & "',EeponPat='" & SqlText(RstRslt(0).Fields(4).Value) & "',EonomPat='" & SqlText(RstRslt(0).Fields(5).Value) & "',EeponMht='" & SqlText(RstRslt(0).Fields(6).Value) & "',EonomMht='" & SqlText(RstRslt(0).Fields(7).Value) & "',Etaft='" & SqlText(RstRslt(0).Fields(8).Value) & "',EtoposGen='" & SqlText(RstRslt(0).Fields(9).Value) & "',Eodos='" & SqlText(RstRslt(0).Fields(10).Value) & "',Earithm='" & SqlText(RstRslt(0).Fields(11).Value) & "',Epolh='" & SqlText(RstRslt(0).Fields(12).Value) & "',Etk='" & SqlText(RstRslt(0).Fields(13).Value) & "',Ethl1='" & SqlText(RstRslt(0).Fields(14).Value) & "',Ethl2='" & SqlText(RstRslt(0).Fields(15).Value) & "',EgramGnos='" & SqlText(RstRslt(0).Fields(16).Value) & "',Eyphk='" & SqlText(RstRslt(0).Fields(17).Value) & "',EhmGenDt='" & SqlText(RstRslt(0).Fields(18).Value) & "',Eoikokat=" & CStr(RstRslt(0).Fields(19).Value) & ",Egenos=" & CStr(RstRslt(0).Fields(20).Value) & ",EcostCod='" & SqlText(RstRslt(0).Fields(21).Value) & "',EcostPos1=" & CStr(RstRslt(0).Fields(22).Value) & ",EcostPos2=" & CStr(RstRslt(0).Fields(23).Value) & ",EcostPos3=" & CStr(RstRslt(0).Fields(24).Value) & ",EcostPos4=" & CStr(RstRslt(0).Fields(25).Value) & ",ElogPlhr='" & SqlText(RstRslt(0).Fields(26).Value) & "',ElogProk='" & SqlText(RstRslt(0).Fields(27).Value) & "',ElogDan='" & SqlText(RstRslt(0).Fields(28).Value) & "',Esxolia='" & SqlText(RstRslt(0).Fields(29).Value) & "',Ekathg='" & SqlText(RstRslt(0).Fields(30).Value) & "',Etrap='" & SqlText(RstRslt(0).Fields(31).Value) & "',EtrapLog='" & SqlText(RstRslt(0).Fields(32).Value) & "',EtrapYpo='" & SqlText(RstRslt(0).Fields(33).Value) & "',Tsmede01=" & CStr(RstRslt(0).Fields(155).Value) & ",Tsmede02=" & CStr(RstRslt(0).Fields(156).Value) & ",Tsmede03=" & CStr(RstRslt(0).Fields(157).Value) & ",Tsmede04=" & CStr(RstRslt(0).Fields(158).Value) & ",Tsmede05=" & CStr(RstRslt(0).Fields(159).Value) & ",EariMhtr1='" & SqlText(CStr(RstRslt(0).Fields(160).Value)) & "',Ewarn='" & SqlText(RstRslt(0).Fields(34).Value) & "',EwarnDt='" & SqlText(RstRslt(0).Fields(35).Value) & "',EwarnMon='" & SqlText(RstRslt(0).Fields(36).Value) & "',EtekaKad='" & SqlText(RstRslt(0).Fields(171).Value) & "' Where Ccode='" & SqlText(RstRslt(0).Fields(0).Value) & "' And Ecode='" & SqlText(RstRslt(0).Fields(1).Value) & "'", , ADODB.CommandTypeEnum.adCmdText)
					' Second Update, covering fields 37 to 74 and a spread of later ones such as
					' 130, 136 to 147, 149, 150 and 168 to 170; field 148 is left out here because
					' the third Update writes it to EergStart.
					MisCon.Execute("Update Ergaz Set Eoikodom=" & CStr(RstRslt(0).Fields(37).Value) & ",Etriet=" & CStr(RstRslt(0).Fields(38).Value) & ",Ekyliom=" & CStr(RstRslt(0).Fields(39).Value) & ",Eypo='" & SqlText(RstRslt(0).Fields(40).Value) & "',Efoto='" & SqlText(RstRslt(0).Fields(41).Value) & "',Evitae='" & SqlText(RstRslt(0).Fields(42).Value) & "',Eafm='" & SqlText(RstRslt(0).Fields(43).Value) & "',Edoy='" & SqlText(RstRslt(0).Fields(44).Value) & "',Etekna=" & CStr(RstRslt(0).Fields(45).Value) & ",EsyntFmy=" & CStr(RstRslt(0).Fields(46).Value) & ",Echild=" & CStr(RstRslt(0).Fields(47).Value) & ",EaaOaed='" & SqlText(RstRslt(0).Fields(48).Value) & "',EaaAnhl='" & SqlText(RstRslt(0).Fields(49).Value) & "',EaaAlod='" & SqlText(RstRslt(0).Fields(50).Value) & "',Eekath=" & CStr(RstRslt(0).Fields(51).Value) & ",EyperTekm=" & CStr(RstRslt(0).Fields(52).Value) & ",EyperCalc=" & CStr(RstRslt(0).Fields(53).Value) & ",Eprokat=" & CStr(RstRslt(0).Fields(54).Value) & ",Ekad='" & SqlText(RstRslt(0).Fields(55).Value) & "',EkadEid='" & SqlText(RstRslt(0).Fields(56).Value) & "',EasfHm=" & CStr(RstRslt(0).Fields(57).Value) & ",EypalOrom=" & CStr(RstRslt(0).Fields(58).Value) & ",Eepag='" & SqlText(RstRslt(0).Fields(59).Value) & "',EtamCod='" & SqlText(RstRslt(0).Fields(60).Value) & "',EariMhtr='" & SqlText(RstRslt(0).Fields(61).Value) & "',Eamk='" & SqlText(RstRslt(0).Fields(62).Value) & "',EeidAsf='" & SqlText(RstRslt(0).Fields(63).Value) & "',Eperiod='" & SqlText(RstRslt(0).Fields(64).Value) & "',Eorario='" & SqlText(RstRslt(0).Fields(65).Value) & "',EorioAsf=" & CStr(RstRslt(0).Fields(66).Value) & ",EeisfTekm=" & CStr(RstRslt(0).Fields(67).Value) & ",EamoibTekm=" & CStr(RstRslt(0).Fields(68).Value) & ",EasfKlash=" & CStr(RstRslt(0).Fields(69).Value) & ",Eepox=" & CStr(RstRslt(0).Fields(70).Value) & ",Eeee=" & CStr(RstRslt(0).Fields(71).Value) & ",Emee=" & CStr(RstRslt(0).Fields(72).Value) & ",Eprosayx=" & CStr(RstRslt(0).Fields(73).Value) & ",EactSymb=" & CStr(RstRslt(0).Fields(74).Value) & ",Eentoli='" & SqlText(Trim(RstRslt(0).Fields(130).Value)) & "',EstProg='" & SqlText(Trim(RstRslt(0).Fields(136).Value)) & "',EendProg='" & SqlText(Trim(RstRslt(0).Fields(137).Value)) & "',Efmy=" & CStr(RstRslt(0).Fields(138).Value) & ",Eapd=" & CStr(RstRslt(0).Fields(139).Value) & ",Efor=" & CStr(RstRslt(0).Fields(140).Value) & ",Eorism=" & CStr(RstRslt(0).Fields(141).Value) & ",Efile1='" & SqlText(RstRslt(0).Fields(142).Value) & "',Efile2='" & SqlText(RstRslt(0).Fields(143).Value) & "',EeisfAll=" & CStr(RstRslt(0).Fields(144).Value) & ",EorMhn=" & CStr(RstRslt(0).Fields(145).Value) & ",EorEtos=" & CStr(RstRslt(0).Fields(146).Value) & ",Edaskal=" & CStr(RstRslt(0).Fields(147).Value) & ",Eaitia=" & CStr(RstRslt(0).Fields(149).Value) & ",EwrkArg=" & CStr(RstRslt(0).Fields(150).Value) & ",Emoto='" & SqlText(RstRslt(0).Fields(168).Value) & "',Eown=" & CStr(RstRslt(0).Fields(169).Value) & ",EsynErg=" & CStr(RstRslt(0).Fields(170).Value) & " Where Ccode='" & SqlText(RstRslt(0).Fields(0).Value) & "' And Ecode='" & SqlText(RstRslt(0).Fields(1).Value) & "'", , ADODB.CommandTypeEnum.adCmdText)
					' Third Update, mostly fields 75 to 127 and 131 to 135, plus the remaining
					' high indexes 148, 151 to 153 and 161 to 167. ExOraria is written again from
					' field 128, the same value the Insert used. EapodType and Exart concatenate
					' the field value directly rather than through CStr.
					MisCon.Execute("Update Ergaz Set Escode='" & SqlText(RstRslt(0).Fields(75).Value) & "',Espin='" & SqlText(RstRslt(0).Fields(76).Value) & "',Esepid='" & SqlText(RstRslt(0).Fields(77).Value) & "',Esypol='" & SqlText(RstRslt(0).Fields(78).Value) & "',Emk=" & CStr(RstRslt(0).Fields(79).Value) & ",EsymbStart='" & SqlText(RstRslt(0).Fields(80).Value) & "',EergStart='" & SqlText(RstRslt(0).Fields(148).Value) & "',EepidCod='" & SqlText(RstRslt(0).Fields(81).Value) & "',EepidPoso1=" & CStr(RstRslt(0).Fields(82).Value) & ",EepidPoso2=" & CStr(RstRslt(0).Fields(83).Value) & ",EepidPoso3=" & CStr(RstRslt(0).Fields(84).Value) & ",EepidPoso4=" & CStr(RstRslt(0).Fields(85).Value) & ",EepidPoso5=" & CStr(RstRslt(0).Fields(86).Value) & ",Eplhres=" & CStr(RstRslt(0).Fields(87).Value) & ",Efull=" & CStr(RstRslt(0).Fields(88).Value) & ",Eweek=" & CStr(RstRslt(0).Fields(89).Value) & ",Ehours=" & CStr(RstRslt(0).Fields(90).Value) & ",EgenProyp=" & CStr(RstRslt(0).Fields(91).Value) & ",EkladProyp=" & CStr(RstRslt(0).Fields(92).Value) & ",EapolProyp=" & CStr(RstRslt(0).Fields(93).Value) & ",EsumDays=" & CStr(RstRslt(0).Fields(94).Value) & ",Eepid='" & SqlText(RstRslt(0).Fields(95).Value) & "',EepidAxia=" & CStr(RstRslt(0).Fields(96).Value) & ",EstEt=" & CStr(RstRslt(0).Fields(97).Value) & ",EendEt=" & CStr(RstRslt(0).Fields(98).Value) & ",EstMhn=" & CStr(RstRslt(0).Fields(99).Value) & ",EendMhn=" & CStr(RstRslt(0).Fields(100).Value) & ",Emin=" & CStr(RstRslt(0).Fields(101).Value) & ",Emax=" & CStr(RstRslt(0).Fields(102).Value) & ",EcalcType=" & CStr(RstRslt(0).Fields(103).Value) & ",Pperiod='" & SqlText(RstRslt(0).Fields(104).Value) & "',Phmeres=" & CStr(RstRslt(0).Fields(105).Value) & ",Pdays=" & CStr(RstRslt(0).Fields(106).Value) & ",Phours01=" & CStr(RstRslt(0).Fields(107).Value) & ",Phours02=" & CStr(RstRslt(0).Fields(108).Value) & ",Phours03=" & CStr(RstRslt(0).Fields(109).Value) & ",Phours04=" & CStr(RstRslt(0).Fields(110).Value) & ",Phours05=" & CStr(RstRslt(0).Fields(111).Value) & ",Phours06=" & CStr(RstRslt(0).Fields(112).Value) & ",Phours07=" & CStr(RstRslt(0).Fields(113).Value) & ",Phours08=" & CStr(RstRslt(0).Fields(114).Value) & ",Phours09=" & CStr(RstRslt(0).Fields(115).Value) & ",Phours10=" & CStr(RstRslt(0).Fields(116).Value) & ",Phours11=" & CStr(RstRslt(0).Fields(117).Value) & ",Phours12=" & CStr(RstRslt(0).Fields(118).Value) & ",Ptakt='" & SqlText(RstRslt(0).Fields(119).Value) & "',PhoursSyn1=" & CStr(RstRslt(0).Fields(120).Value) & ",PhoursSyn2=" & CStr(RstRslt(0).Fields(121).Value) & ",PhoursSyn3=" & CStr(RstRslt(0).Fields(122).Value) & ",PhoursSyn4=" & CStr(RstRslt(0).Fields(123).Value) & ",LastUpd='" & SqlText(RstRslt(0).Fields(124).Value) & "',Eeidik='" & SqlText(RstRslt(0).Fields(125).Value) & "',Phour=" & CStr(RstRslt(0).Fields(126).Value) & ",EapolTyp=" & CStr(RstRslt(0).Fields(127).Value) & ",ExOraria='" & SqlText(RstRslt(0).Fields(128).Value) & "',Etsmede=" & CStr(RstRslt(0).Fields(131).Value) & ",EdtAlod='" & SqlText(RstRslt(0).Fields(132).Value) & "',ErolCod='" & SqlText(RstRslt(0).Fields(133).Value) & "',Eapok=" & CStr(RstRslt(0).Fields(134).Value) & ",Ebard='" & SqlText(RstRslt(0).Fields(135).Value) & "',EapodType=" & RstRslt(0).Fields(151).Value & ",EapodType2=" & CStr(RstRslt(0).Fields(161).Value) & ",Egdbr=" & CStr(RstRslt(0).Fields(162).Value) & ",Exart=" & RstRslt(0).Fields(152).Value & ",E45=" & CStr(RstRslt(0).Fields(153).Value) & ",E4690=" & CStr(RstRslt(0).Fields(163).Value) & ",EergTyp=" & CStr(RstRslt(0).Fields(164).Value) & ",DkadEid='" & SqlText(RstRslt(0).Fields(165).Value) & "',Eship='" & SqlText(CStr(RstRslt(0).Fields(166).Value)) & "',Exora='" & SqlText(CStr(RstRslt(0).Fields(167).Value)) & "' Where Ccode='" & SqlText(RstRslt(0).Fields(0).Value) & "' And Ecode='" & SqlText(RstRslt(0).Fields(1).Value) & "'", , ADODB.CommandTypeEnum.adCmdText)
				End If
				' RstRslt(1) is reopened for every backup row, so it must be closed here before
				' the next probe; RstRslt(0) is likewise closed after each table so that the next
				' table can open it.
				RstRslt(1).Close()
				RstRslt(0).MoveNext()
			Loop Until RstRslt(0).EOF
		End If
		RstRslt(0).Close()
		' One progress step per finished table; DoEvents lets the form repaint the label and bar
		' while the copy runs inside this form method.
		ProgBar.Value = ProgBar.Value + 1
		System.Windows.Forms.Application.DoEvents()
		
		Lbl(1).Text = "Μεταφορά ηλεκτρονικών στοιχείων εργαζομένων..."
		Lbl(1).Refresh()
		
		' ErgRest follows the Ergaz pattern: key Ccode plus Ecode, a key-only Insert, then two
		' Updates for the remaining columns.
		RstRslt(0).Open("Select * From ErgRest Where Ccode='" & SqlText(Trim(Ccode.Text)) & "'", RestCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
		If RstRslt(0).RecordCount > 0 Then
			Rowcnt = Rowcnt + RstRslt(0).RecordCount
			RstRslt(0).MoveFirst()
			Do 
				RstRslt(1).Open("Select Ccode From ErgRest Where Ccode='" & SqlText(RstRslt(0).Fields(0).Value) & "' And Ecode='" & SqlText(RstRslt(0).Fields(1).Value) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
				If RstRslt(1).RecordCount > 0 Then
				Else
					' Only the key columns go in here; both Updates below filter on the same pair
					' and depend on this row existing.
					MisCon.Execute("Insert Into ErgRest (Ccode,Ecode) Values('" & SqlText(RstRslt(0).Fields(0).Value) & "','" & SqlText(RstRslt(0).Fields(1).Value) & "')", , ADODB.CommandTypeEnum.adCmdText)
					' Fields 2 to 42 of ErgRest, with fields 29 to 32 (the columns ending in Alli)
					' written after fields 33 to 36 in the statement text.
					MisCon.Execute("Update ErgRest Set Eflags='" & SqlText(RstRslt(0).Fields(2).Value) & "',EekdArxi='" & SqlText(RstRslt(0).Fields(3).Value) & "',EekdDat='" & SqlText(RstRslt(0).Fields(4).Value) & "',ElhxhDat='" & SqlText(RstRslt(0).Fields(5).Value) & "',EadDiamNumEgr='" & SqlText(RstRslt(0).Fields(6).Value) & "',EadDiamDatEgr='" & SqlText(RstRslt(0).Fields(7).Value) & "',EadVisaNum='" & SqlText(RstRslt(0).Fields(8).Value) & "',EadVisaApo='" & SqlText(RstRslt(0).Fields(9).Value) & "',EadVisaEos='" & SqlText(RstRslt(0).Fields(10).Value) & "',EanergNum='" & SqlText(RstRslt(0).Fields(11).Value) & "',Efax='" & SqlText(RstRslt(0).Fields(12).Value) & "',Eemail='" & SqlText(RstRslt(0).Fields(13).Value) & "',EantKat='" & SqlText(RstRslt(0).Fields(14).Value) & "',EantKatApo='" & SqlText(RstRslt(0).Fields(15).Value) & "',EantKatEos='" & SqlText(RstRslt(0).Fields(16).Value) & "',EantKatHour=" & CStr(RstRslt(0).Fields(17).Value) & ",EantKatEtos=" & CStr(RstRslt(0).Fields(18).Value) & ",Eallo='" & SqlText(RstRslt(0).Fields(19).Value) & "',EadDiamNum='" & SqlText(RstRslt(0).Fields(20).Value) & "',EadDiamDat='" & SqlText(RstRslt(0).Fields(21).Value) & "',Especial=" & CStr(RstRslt(0).Fields(22).Value) & ",PerCode='" & SqlText(RstRslt(0).Fields(23).Value) & "',KalCode='" & SqlText(RstRslt(0).Fields(24).Value) & "',DimCode='" & SqlText(RstRslt(0).Fields(25).Value) & "',KoinCode='" & SqlText(RstRslt(0).Fields(26).Value) & "',Yphk='" & SqlText(RstRslt(0).Fields(27).Value) & "',Nation='" & SqlText(RstRslt(0).Fields(28).Value) & "',OaedCode='" & SqlText(RstRslt(0).Fields(33).Value) & "',Xen1='" & SqlText(RstRslt(0).Fields(34).Value) & "',Xen2='" & SqlText(RstRslt(0).Fields(35).Value) & "',ProgCode='" & SqlText(RstRslt(0).Fields(36).Value) & "',PerCodeAlli='" & SqlText(RstRslt(0).Fields(29).Value) & "',KalCodeAlli='" & SqlText(RstRslt(0).Fields(30).Value) & "',DimCodeAlli='" & SqlText(RstRslt(0).Fields(31).Value) & "',KoinCodeAlli='" & SqlText(RstRslt(0).Fields(32).Value) & "',FlNameAn='" & SqlText(RstRslt(0).Fields(37).Value) & "',FlNameAp='" & SqlText(RstRslt(0).Fields(38).Value) & "',FlNameTr='" & SqlText(RstRslt(0).Fields(39).Value) & "',FlNameNe='" & SqlText(RstRslt(0).Fields(40).Value) & "',EidCode='" & SqlText(RstRslt(0).Fields(41).Value) & "',EantCode='" & SqlText(RstRslt(0).Fields(42).Value) & "' Where Ccode='" & SqlText(RstRslt(0).Fields(0).Value) & "' And Ecode='" & SqlText(RstRslt(0).Fields(1).Value) & "'", , ADODB.CommandTypeEnum.adCmdText)
					' Fields 43 to 76; ThOres, ThDays and ThOres1 take fields 59, 60 and 61 in
					' that swapped order, and ThStart, ThEnd and ThIka take fields 56 to 58.
					MisCon.Execute("Update ErgRest Set ThCodProg='" & SqlText(RstRslt(0).Fields(43).Value) & "',ThCodForea='" & SqlText(RstRslt(0).Fields(44).Value) & "',Thflags='" & SqlText(RstRslt(0).Fields(45).Value) & "',ThKayas='" & SqlText(RstRslt(0).Fields(46).Value) & "',ThantikEkp='" & SqlText(RstRslt(0).Fields(47).Value) & "',ThHmlIxIEkp='" & SqlText(RstRslt(0).Fields(48).Value) & "',ThMhnAnerg=" & CStr(RstRslt(0).Fields(49).Value) & ",Thepon='" & SqlText(RstRslt(0).Fields(50).Value) & "',ThAfm='" & SqlText(RstRslt(0).Fields(51).Value) & "',ThOdos='" & SqlText(RstRslt(0).Fields(52).Value) & "',ThTk='" & SqlText(RstRslt(0).Fields(53).Value) & "',Ththlef='" & SqlText(RstRslt(0).Fields(54).Value) & "',ThEmail='" & SqlText(RstRslt(0).Fields(55).Value) & "',ThOres=" & CStr(RstRslt(0).Fields(59).Value) & ",ThOres1=" & CStr(RstRslt(0).Fields(61).Value) & ",ThDays=" & CStr(RstRslt(0).Fields(60).Value) & ",ThStart='" & SqlText(RstRslt(0).Fields(56).Value) & "',ThEnd='" & SqlText(RstRslt(0).Fields(57).Value) & "',ThIka='" & SqlText(RstRslt(0).Fields(58).Value) & "',AmKae='" & SqlText(RstRslt(0).Fields(62).Value) & "',Ekat='" & SqlText(RstRslt(0).Fields(63).Value) & "',Ebathmos='" & SqlText(RstRslt(0).Fields(64).Value) & "',Ebic='" & SqlText(RstRslt(0).Fields(65).Value) & "',Esymb=" & CStr(RstRslt(0).Fields(66).Value) & ",AmCode='" & SqlText(CStr(RstRslt(0).Fields(67).Value)) & "',EtopErg='" & SqlText(RstRslt(0).Fields(68).Value) & "',PrXora='" & SqlText(RstRslt(0).Fields(69).Value) & "',PrSxOnom='" & SqlText(RstRslt(0).Fields(70).Value) & "',PrSxoli='" & SqlText(RstRslt(0).Fields(71).Value) & "',PrTmhma='" & SqlText(RstRslt(0).Fields(72).Value) & "',PrEggr='" & SqlText(RstRslt(0).Fields(73).Value) & "',Enflags='" & SqlText(RstRslt(0).Fields(74).Value) & "',EprosTm=" & CStr(RstRslt(0).Fields(75).Value) & ",EsymbOr=" & CStr(RstRslt(0).Fields(76).Value) & " Where Ccode='" & SqlText(RstRslt(0).Fields(0).Value) & "' And Ecode='" & SqlText(RstRslt(0).Fields(1).Value) & "'", , ADODB.CommandTypeEnum.adCmdText)
				End If
				RstRslt(1).Close()
				RstRslt(0).MoveNext()
			Loop Until RstRslt(0).EOF
		End If
		RstRslt(0).Close()
		ProgBar.Value = ProgBar.Value + 1
		System.Windows.Forms.Application.DoEvents()
		
		Lbl(1).Text = "Μεταφορά δανείων εργαζομένων..."
		Lbl(1).Refresh()
		
		' ErgDan rows are identified by company, employee and Daa (field 2), so one employee can
		' have several rows, each probed on its own; a new row needs only the single Insert of
		' fields 0 to 8.
		RstRslt(0).Open("Select * From ErgDan Where Ccode='" & SqlText(Trim(Ccode.Text)) & "'", RestCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
		If RstRslt(0).RecordCount > 0 Then
			Rowcnt = Rowcnt + RstRslt(0).RecordCount
			RstRslt(0).MoveFirst()
			Do 
				RstRslt(1).Open("Select Ccode From ErgDan Where Ccode='" & SqlText(RstRslt(0).Fields(0).Value) & "' And Ecode='" & SqlText(RstRslt(0).Fields(1).Value) & "' And Daa=" & CStr(RstRslt(0).Fields(2).Value), MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
				If RstRslt(1).RecordCount > 0 Then
				Else
					' Every column after the two codes is numeric and goes in through CStr without
					' quotes.
					MisCon.Execute("Insert Into ErgDan (Ccode,Ecode,Daa,Dposo,Ddosh,DstEt,DendEt,DstMon,DendMon) Values ('" & SqlText(RstRslt(0).Fields(0).Value) & "','" & SqlText(RstRslt(0).Fields(1).Value) & "'," & CStr(RstRslt(0).Fields(2).Value) & "," & CStr(RstRslt(0).Fields(3).Value) & "," & CStr(RstRslt(0).Fields(4).Value) & "," & CStr(RstRslt(0).Fields(5).Value) & "," & CStr(RstRslt(0).Fields(6).Value) & "," & CStr(RstRslt(0).Fields(7).Value) & "," & CStr(RstRslt(0).Fields(8).Value) & ")", , ADODB.CommandTypeEnum.adCmdText)
				End If
				RstRslt(1).Close()
				RstRslt(0).MoveNext()
			Loop Until RstRslt(0).EOF
		End If
		RstRslt(0).Close()
		ProgBar.Value = ProgBar.Value + 1
		System.Windows.Forms.Application.DoEvents()
		
		Lbl(1).Text = "Μεταφορά ημερομηνιών εργαζομενων..."
		Lbl(1).Refresh()
		
		' ErgDates is keyed by company, employee and Dpros (field 2), compared as quoted text, so
		' the text form of that value decides whether a row counts as present.
		RstRslt(0).Open("Select * From ErgDates Where Ccode='" & SqlText(Trim(Ccode.Text)) & "'", RestCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
		If RstRslt(0).RecordCount > 0 Then
			Rowcnt = Rowcnt + RstRslt(0).RecordCount
			RstRslt(0).MoveFirst()
			Do 
				RstRslt(1).Open("Select Ccode From ErgDates Where Ccode='" & SqlText(RstRslt(0).Fields(0).Value) & "' And Ecode='" & SqlText(RstRslt(0).Fields(1).Value) & "' And Dpros='" & SqlText(RstRslt(0).Fields(2).Value) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
				If RstRslt(1).RecordCount > 0 Then
				Else
					' Fields 0 to 11 in order; ApolTyp, OmadApol and ApolAit (fields 6, 9 and 10)
					' are numeric, the rest quoted text.
					MisCon.Execute("Insert Into ErgDates (Ccode,Ecode,Dpros,Dapol,Dproyp,SymvDat,ApolTyp,Sxol,KatabApoz,OmadApol,ApolAit,EpidDat) Values ('" & SqlText(RstRslt(0).Fields(0).Value) & "','" & SqlText(RstRslt(0).Fields(1).Value) & "','" & SqlText(RstRslt(0).Fields(2).Value) & "','" & SqlText(RstRslt(0).Fields(3).Value) & "','" & SqlText(RstRslt(0).Fields(4).Value) & "','" & SqlText(RstRslt(0).Fields(5).Value) & "'," & CStr(RstRslt(0).Fields(6).Value) & ",'" & SqlText(RstRslt(0).Fields(7).Value) & "','" & SqlText(RstRslt(0).Fields(8).Value) & "'," & CStr(RstRslt(0).Fields(9).Value) & "," & CStr(RstRslt(0).Fields(10).Value) & ",'" & SqlText(RstRslt(0).Fields(11).Value) & "')", , ADODB.CommandTypeEnum.adCmdText)
				End If
				RstRslt(1).Close()
				RstRslt(0).MoveNext()
			Loop Until RstRslt(0).EOF
		End If
		' No progress step here: ErgDates and ErgEnerg advance the bar once together, at the end
		' of the ErgEnerg block, so this method moves it six times for seven tables.
		RstRslt(0).Close()
		
		RstRslt(0).Open("Select * From ErgEnerg Where Ccode='" & SqlText(Trim(Ccode.Text)) & "'", RestCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
		If RstRslt(0).RecordCount > 0 Then
			Rowcnt = Rowcnt + RstRslt(0).RecordCount
			RstRslt(0).MoveFirst()
			Do 
				' The ErgEnerg key takes Dtype from field 8, out of column order, together with
				' Dapenerg from field 2; two backup rows that differ only in Dtype are both
				' inserted.
				RstRslt(1).Open("Select Ccode From ErgEnerg Where Ccode='" & SqlText(RstRslt(0).Fields(0).Value) & "' And Ecode='" & SqlText(RstRslt(0).Fields(1).Value) & "' And Dapenerg='" & SqlText(RstRslt(0).Fields(2).Value) & "' And Dtype=" & CStr(RstRslt(0).Fields(8).Value), MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
				If RstRslt(1).RecordCount > 0 Then
				Else
					' Fields 0 to 9 in order; Dapenerg and Denerg are quoted text, the other
					' columns numeric.
					MisCon.Execute("Insert Into ErgEnerg (Ccode,Ecode,Dapenerg,Denerg,DpDays,DxDays,DpHours,DxHours,Dtype,Depan) Values ('" & SqlText(RstRslt(0).Fields(0).Value) & "','" & SqlText(RstRslt(0).Fields(1).Value) & "','" & SqlText(RstRslt(0).Fields(2).Value) & "','" & SqlText(RstRslt(0).Fields(3).Value) & "'," & CStr(RstRslt(0).Fields(4).Value) & "," & CStr(RstRslt(0).Fields(5).Value) & "," & CStr(RstRslt(0).Fields(6).Value) & "," & CStr(RstRslt(0).Fields(7).Value) & "," & CStr(RstRslt(0).Fields(8).Value) & "," & CStr(RstRslt(0).Fields(9).Value) & ")", , ADODB.CommandTypeEnum.adCmdText)
				End If
				RstRslt(1).Close()
				RstRslt(0).MoveNext()
			Loop Until RstRslt(0).EOF
		End If
		RstRslt(0).Close()
		ProgBar.Value = ProgBar.Value + 1
		System.Windows.Forms.Application.DoEvents()
		
		Lbl(1).Text = "Μεταφορά πληρωμών εργαζομενων..."
		Lbl(1).Refresh()
		
		RstRslt(0).Open("Select * From ErgPlhr Where Ccode='" & SqlText(Trim(Ccode.Text)) & "'", RestCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
		If RstRslt(0).RecordCount > 0 Then
			Rowcnt = Rowcnt + RstRslt(0).RecordCount
			RstRslt(0).MoveFirst()
			Do 
				' ErgPlhr is keyed by year Petos (field 2) and month Pmon (field 5); fields 3 and
				' 4 are not part of the key, so a backup row whose year and month already exist is
				' skipped even if its amounts differ.
				RstRslt(1).Open("Select Ccode From ErgPlhr Where Ccode='" & SqlText(RstRslt(0).Fields(0).Value) & "' And Ecode='" & SqlText(RstRslt(0).Fields(1).Value) & "' And Petos=" & CStr(RstRslt(0).Fields(2).Value) & " And Pmon=" & CStr(RstRslt(0).Fields(5).Value), MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
				If RstRslt(1).RecordCount > 0 Then
				Else
					' Fields 0 to 5 in order, so Pmon, field 5, comes last both in the key above
					' and in this Insert.
					MisCon.Execute("Insert Into ErgPlhr (Ccode,Ecode,Petos,Pplhr,PproPlhr,Pmon) Values ('" & SqlText(RstRslt(0).Fields(0).Value) & "','" & SqlText(RstRslt(0).Fields(1).Value) & "'," & CStr(RstRslt(0).Fields(2).Value) & "," & CStr(RstRslt(0).Fields(3).Value) & "," & CStr(RstRslt(0).Fields(4).Value) & "," & CStr(RstRslt(0).Fields(5).Value) & ")", , ADODB.CommandTypeEnum.adCmdText)
				End If
				RstRslt(1).Close()
				RstRslt(0).MoveNext()
			Loop Until RstRslt(0).EOF
		End If
		RstRslt(0).Close()
		ProgBar.Value = ProgBar.Value + 1
		System.Windows.Forms.Application.DoEvents()
		
		Lbl(1).Text = "Μεταφορά αποδοχών εργαζομένων..."
		Lbl(1).Refresh()
		
		RstRslt(0).Open("Select * From ErgIst Where Ccode='" & SqlText(Trim(Ccode.Text)) & "'", RestCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
		If RstRslt(0).RecordCount > 0 Then
			Rowcnt = Rowcnt + RstRslt(0).RecordCount
			RstRslt(0).MoveFirst()
			Do 
				' ErgIst is keyed by company, employee, year Ietos and month Imon, taken from
				' fields 0 to 3.
				RstRslt(1).Open("Select Ccode From ErgIst Where Ccode='" & SqlText(RstRslt(0).Fields(0).Value) & "' And Ecode='" & SqlText(RstRslt(0).Fields(1).Value) & "' And Ietos=" & CStr(RstRslt(0).Fields(2).Value) & " And Imon=" & CStr(RstRslt(0).Fields(3).Value), MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
				If RstRslt(1).RecordCount > 0 Then
				Else
					' Iorario, field 9, is the only quoted value after the codes; fields 2 to 8
					' are numeric.
					MisCon.Execute("Insert Into ErgIst (Ccode,Ecode,Ietos,Imon,Iapod,Ihours,Isymb,Ittekm,Iatekm,Iorario) Values ('" & SqlText(RstRslt(0).Fields(0).Value) & "','" & SqlText(RstRslt(0).Fields(1).Value) & "'," & CStr(RstRslt(0).Fields(2).Value) & "," & CStr(RstRslt(0).Fields(3).Value) & "," & CStr(RstRslt(0).Fields(4).Value) & "," & CStr(RstRslt(0).Fields(5).Value) & "," & CStr(RstRslt(0).Fields(6).Value) & "," & CStr(RstRslt(0).Fields(7).Value) & "," & CStr(RstRslt(0).Fields(8).Value) & ",'" & SqlText(RstRslt(0).Fields(9).Value) & "')", , ADODB.CommandTypeEnum.adCmdText)
				End If
				RstRslt(1).Close()
				RstRslt(0).MoveNext()
			Loop Until RstRslt(0).EOF
		End If
		RstRslt(0).Close()
		' Last step of this method; RestCmp3 and RestCmp4 continue on the same progress bar and
		' the same Rowcnt.
		ProgBar.Value = ProgBar.Value + 1
		System.Windows.Forms.Application.DoEvents()
		
	End Sub
End Class
