' Copies six tables, Kins, KinsIst, KinsHmer, KinsAna, KinsApd and KinsYper, from the database
' behind LoadCon into same-named tables reached through MisCon, one source row at a time. For each
' table, LoadKinsTbl opens the shared LoadRslt recordset over LoadCon, builds SQL text by
' concatenating field values, and runs it with MisCon.Execute. For Kins and KinsIst it first
' inserts the five key columns, then fills the rest with UPDATE statements keyed on those same
' five values. SqlQuote escapes every value written as a quoted text literal. RowNo, Lbl and
' Progbar are reset for each table and show progress as rows are copied.
Imports ADODB
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop
Imports Microsoft.VisualBasic.FileIO

Partial Public Class RdbmsObj
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns any value into text that can sit between single quotes in the generated SQL. Only
    ''' fields written inside quotes pass through here; numeric fields are concatenated bare.
    ''' </summary>
    Private Function SqlQuote(ByVal Value As Object) As String
        ' Concatenating with "" turns Nothing into an empty string, and each single quote is
        ' doubled, so O'Neil becomes O''Neil and closes no literal early.
        Return Replace("" & Value, "'", "''")
    End Function

    ''' <summary>
    ''' Copies rows table by table, in a fixed order, reusing LoadRslt, RowNo, Lbl and Progbar.
    ''' Every Fields(n) index is positional because each source is read with Select *. The index
    ''' lists below therefore depend on the source column order, not on column names.
    ''' </summary>
    Private Sub LoadKinsTbl()

        ' Counts rows copied for the current table only; each later table section resets it before
        ' its own loop.
        RowNo = 0
        ' A keyset cursor gives RecordCount the real row total, which the empty check,
        ' Progbar.Maximum and the label all use; a forward-only cursor would report -1 instead.
        LoadRslt.Open("Select * From Kins", LoadCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        ' The Do...Loop Until body runs at least once, so this guard keeps an empty table from
        ' calling MoveFirst or reading Fields on no row.
        If LoadRslt.RecordCount > 0 Then
            Progbar.Value = 0
            ' With Maximum equal to the row count and one increment per row, Progbar.Value ends
            ' exactly at Maximum; 250 rows give Value 250.
            Progbar.Maximum = LoadRslt.RecordCount
            LoadRslt.MoveFirst()
            Do
                ' The row is created with only Ccode, Ecode, Ketos, Kmonth and Kapod. The four
                ' updates that follow find it by these same five values, so this insert must run
                ' first or they match nothing.
                MisCon.Execute("Insert Into Kins (Ccode,Ecode,Ketos,Kmonth,Kapod) Values ('" & SqlQuote(LoadRslt.Fields(0).Value) & "','" & SqlQuote(LoadRslt.Fields(1).Value) & "'," & LoadRslt.Fields(2).Value & "," & LoadRslt.Fields(3).Value & "," & LoadRslt.Fields(4).Value & ")", , CommandTypeEnum.adCmdText)
                ' Sets source fields 5 through 69, in order, on the target row. Text columns such
                ' as Ktakt and KepidCod go through SqlQuote inside quotes. Every other value is
                ' pasted as its default string form. The WHERE clause repeats the inserted key, so
                ' any other target row already holding the same five values would be overwritten
                ' too.
                MisCon.Execute("Update Kins Set Khmeres=" & LoadRslt.Fields(5).Value & ",Khour=" & LoadRslt.Fields(6).Value & ",Kdays=" & LoadRslt.Fields(7).Value & ",Kkyriak=" & LoadRslt.Fields(8).Value & ",Khours01=" & LoadRslt.Fields(9).Value & ",Khours02=" & LoadRslt.Fields(10).Value & ",Khours03=" & LoadRslt.Fields(11).Value & ",Khours04=" & LoadRslt.Fields(12).Value & ",Khours05=" & LoadRslt.Fields(13).Value & ",Khours06=" & LoadRslt.Fields(14).Value & ",Khours07=" & LoadRslt.Fields(15).Value & ",Khours08=" & LoadRslt.Fields(16).Value & ",Khours09=" & LoadRslt.Fields(17).Value & ",Khours10=" & LoadRslt.Fields(18).Value & ",Khours11=" & LoadRslt.Fields(19).Value & ",Khours12=" & LoadRslt.Fields(20).Value & ",Ktakt='" & SqlQuote(LoadRslt.Fields(21).Value) & "',KhoursSyn1=" & LoadRslt.Fields(22).Value & ",KhoursSyn2=" & LoadRslt.Fields(23).Value & ",KhoursSyn3=" & LoadRslt.Fields(24).Value & ",KhoursSyn4=" & LoadRslt.Fields(25).Value & ",KepidCod='" & SqlQuote(LoadRslt.Fields(26).Value) & "',KtamCod='" & SqlQuote(LoadRslt.Fields(27).Value) & "',Kypo='" & SqlQuote(LoadRslt.Fields(28).Value) & "',Kepid='" & SqlQuote(LoadRslt.Fields(29).Value) & "',KepidAx=" & LoadRslt.Fields(30).Value & ",Kscode='" & SqlQuote(LoadRslt.Fields(31).Value) & "',Kspin='" & SqlQuote(LoadRslt.Fields(32).Value) & "',Ksepid='" & SqlQuote(LoadRslt.Fields(33).Value) & "',Ksypol='" & SqlQuote(LoadRslt.Fields(34).Value) & "',Ksetos=" & LoadRslt.Fields(35).Value & ",Ksmon=" & LoadRslt.Fields(36).Value & ",KdtAsth1=" & LoadRslt.Fields(37).Value & ",KdtAsth2=" & LoadRslt.Fields(38).Value & ",KdtAsth3=" & LoadRslt.Fields(39).Value & ",KdtAsth4=" & LoadRslt.Fields(40).Value & ",KdtAsth5=" & LoadRslt.Fields(41).Value & ",KdtAsth6=" & LoadRslt.Fields(42).Value & ",KhrAsth1=" & LoadRslt.Fields(43).Value & ",KhrAsth2=" & LoadRslt.Fields(44).Value & ",KhrAsth3=" & LoadRslt.Fields(45).Value & ",KhrAsth4=" & LoadRslt.Fields(46).Value & ",KhrAsth5=" & LoadRslt.Fields(47).Value & ",KhrAsth6=" & LoadRslt.Fields(48).Value & ",KprAsth1=" & LoadRslt.Fields(49).Value & ",KprAsth2=" & LoadRslt.Fields(50).Value & ",KprAsth3=" & LoadRslt.Fields(51).Value & ",KprAsth4=" & LoadRslt.Fields(52).Value & ",KprAsth5=" & LoadRslt.Fields(53).Value & ",KprAsth6=" & LoadRslt.Fields(54).Value & ",KasthDt1='" & SqlQuote(LoadRslt.Fields(55).Value) & "',KasthDt2='" & SqlQuote(LoadRslt.Fields(56).Value) & "',KasthDt3='" & SqlQuote(LoadRslt.Fields(57).Value) & "',KasthDt4='" & SqlQuote(LoadRslt.Fields(58).Value) & "',KasthDt5='" & SqlQuote(LoadRslt.Fields(59).Value) & "',KasthDt6='" & SqlQuote(LoadRslt.Fields(60).Value) & "',KflAsth='" & SqlQuote(LoadRslt.Fields(61).Value) & "',KeggHm=" & LoadRslt.Fields(62).Value & ",KeggHours=" & LoadRslt.Fields(63).Value & ",Khmerol='" & SqlQuote(LoadRslt.Fields(64).Value) & "',Kefap='" & SqlQuote(LoadRslt.Fields(65).Value) & "',Kparat='" & SqlQuote(LoadRslt.Fields(66).Value) & "',Kkyliom=" & LoadRslt.Fields(67).Value & ",Koikodom=" & LoadRslt.Fields(68).Value & ",Kflag=" & LoadRslt.Fields(69).Value & " Where Ccode='" & SqlQuote(LoadRslt.Fields(0).Value) & "' And Ecode='" & SqlQuote(LoadRslt.Fields(1).Value) & "' And Ketos=" & LoadRslt.Fields(2).Value & " And Kmonth=" & LoadRslt.Fields(3).Value & " And Kapod=" & LoadRslt.Fields(4).Value, , CommandTypeEnum.adCmdText)
                ' Sets a non-contiguous set of fields: 112–143 for the first eight Kergaz and
                ' Kergod pairs per group, 154–156 for the three Kadeia texts, and 226–241 for the
                ' columns numbered 9 to 12. Fields 242–245 go to KepidT, Ksympl, Kpetos and Kpmon.
                ' Column suffixes therefore do not follow source order, so a change to this
                ' mapping must be checked index by index.
                MisCon.Execute("Update Kins Set KergazAx11=" & LoadRslt.Fields(112).Value & ",KergazAx12=" & LoadRslt.Fields(113).Value & ",KergazAx13=" & LoadRslt.Fields(114).Value & ",KergazAx14=" & LoadRslt.Fields(115).Value & ",KergazAx15=" & LoadRslt.Fields(116).Value & ",KergazAx16=" & LoadRslt.Fields(117).Value & ",KergazAx17=" & LoadRslt.Fields(118).Value & ",KergazAx18=" & LoadRslt.Fields(119).Value & ",KergodAx11=" & LoadRslt.Fields(120).Value & ",KergodAx12=" & LoadRslt.Fields(121).Value & ",KergodAx13=" & LoadRslt.Fields(122).Value & ",KergodAx14=" & LoadRslt.Fields(123).Value & ",KergodAx15=" & LoadRslt.Fields(124).Value & ",KergodAx16=" & LoadRslt.Fields(125).Value & ",KergodAx17=" & LoadRslt.Fields(126).Value & ",KergodAx18=" & LoadRslt.Fields(127).Value & ",KergazAx21=" & LoadRslt.Fields(128).Value & ",KergazAx22=" & LoadRslt.Fields(129).Value & ",KergazAx23=" & LoadRslt.Fields(130).Value & ",KergazAx24=" & LoadRslt.Fields(131).Value & ",KergazAx25=" & LoadRslt.Fields(132).Value & ",KergazAx26=" & LoadRslt.Fields(133).Value & ",KergazAx27=" & LoadRslt.Fields(134).Value & ",KergazAx28=" & LoadRslt.Fields(135).Value & ",KergodAx21=" & LoadRslt.Fields(136).Value & ",KergodAx22=" & LoadRslt.Fields(137).Value & ",KergodAx23=" & LoadRslt.Fields(138).Value & ",KergodAx24=" & LoadRslt.Fields(139).Value & ",KergodAx25=" & LoadRslt.Fields(140).Value & ",KergodAx26=" & LoadRslt.Fields(141).Value & ",KergodAx27=" & LoadRslt.Fields(142).Value & ",KergodAx28=" & LoadRslt.Fields(143).Value & ",Kadeia1='" & SqlQuote(LoadRslt.Fields(154).Value) & "',Kadeia2='" & SqlQuote(LoadRslt.Fields(155).Value) & "',Kadeia3='" & SqlQuote(LoadRslt.Fields(156).Value) & "',KergazAx19=" & LoadRslt.Fields(226).Value & ",KergazAx110=" & LoadRslt.Fields(227).Value & ",KergazAx111=" & LoadRslt.Fields(228).Value & ",KergazAx112=" & LoadRslt.Fields(229).Value & ",KergazAx29=" & LoadRslt.Fields(230).Value & ",KergazAx210=" & LoadRslt.Fields(231).Value & ",KergazAx211=" & LoadRslt.Fields(232).Value & ",KergazAx212=" & LoadRslt.Fields(233).Value & ",KergodAx19=" & LoadRslt.Fields(234).Value & ",KergodAx110=" & LoadRslt.Fields(235).Value & ",KergodAx111=" & LoadRslt.Fields(236).Value & ",KergodAx112=" & LoadRslt.Fields(237).Value & ",KergodAx29=" & LoadRslt.Fields(238).Value & ",KergodAx210=" & LoadRslt.Fields(239).Value & ",KergodAx211=" & LoadRslt.Fields(240).Value & ",KergodAx212=" & LoadRslt.Fields(241).Value & ",KepidT=" & LoadRslt.Fields(242).Value & ",Ksympl=" & LoadRslt.Fields(243).Value & ",Kpetos=" & LoadRslt.Fields(244).Value & ",Kpmon=" & LoadRslt.Fields(245).Value & " Where Ccode='" & SqlQuote(LoadRslt.Fields(0).Value) & "' And Ecode='" & SqlQuote(LoadRslt.Fields(1).Value) & "' And Ketos=" & LoadRslt.Fields(2).Value & " And Kmonth=" & LoadRslt.Fields(3).Value & " And Kapod=" & LoadRslt.Fields(4).Value, , CommandTypeEnum.adCmdText)
                ' Covers the indexes the other updates skip: 70–111, 144–153, 157–158, 219–225 and
                ' 246–251. Field 247 goes to KmoMisth between fields 153 and 157, so the SET order
                ' here is not the field order either.
                MisCon.Execute("Update Kins Set Kmisthos=" & LoadRslt.Fields(70).Value & ",Kaxia01=" & LoadRslt.Fields(71).Value & ",Kaxia02=" & LoadRslt.Fields(72).Value & ",Kaxia03=" & LoadRslt.Fields(73).Value & ",Kaxia04=" & LoadRslt.Fields(74).Value & ",Kaxia05=" & LoadRslt.Fields(75).Value & ",Kaxia06=" & LoadRslt.Fields(76).Value & ",Kaxia07=" & LoadRslt.Fields(77).Value & ",Kaxia08=" & LoadRslt.Fields(78).Value & ",Kaxia09=" & LoadRslt.Fields(79).Value & ",Kaxia10=" & LoadRslt.Fields(80).Value & ",Kaxia11=" & LoadRslt.Fields(81).Value & ",Kaxia12=" & LoadRslt.Fields(82).Value & ",Kaxia3=" & LoadRslt.Fields(83).Value & ",Kepidoma=" & LoadRslt.Fields(84).Value & ",KepidAxia1=" & LoadRslt.Fields(85).Value & ",KepidAxia2=" & LoadRslt.Fields(86).Value & ",KepidAxia3=" & LoadRslt.Fields(87).Value & ",KepidAxia4=" & LoadRslt.Fields(88).Value & ",KepidAxia5=" & LoadRslt.Fields(89).Value & ",Kprokat1=" & LoadRslt.Fields(90).Value & ",Kprokat2=" & LoadRslt.Fields(91).Value & ",Kprokat3=" & LoadRslt.Fields(92).Value & ",Kprokat4=" & LoadRslt.Fields(93).Value & ",Kanadrom=" & LoadRslt.Fields(94).Value & ",KanNoEisf=" & LoadRslt.Fields(95).Value & ",KanStEt=" & LoadRslt.Fields(96).Value & ",KanEndEt=" & LoadRslt.Fields(97).Value & ",KanStMon=" & LoadRslt.Fields(98).Value & ",KanEndMon=" & LoadRslt.Fields(99).Value & ",Kprim=" & LoadRslt.Fields(100).Value & ",KprStEt=" & LoadRslt.Fields(101).Value & ",KprEndEt=" & LoadRslt.Fields(102).Value & ",KprStMon=" & LoadRslt.Fields(103).Value & ",KprEndMon=" & LoadRslt.Fields(104).Value & ",Kisol=" & LoadRslt.Fields(105).Value & ",KisStEt=" & LoadRslt.Fields(106).Value & ",KisEndEt=" & LoadRslt.Fields(107).Value & ",KisStMon=" & LoadRslt.Fields(108).Value & ",KisEndMon=" & LoadRslt.Fields(109).Value & ",Kdaneio=" & LoadRslt.Fields(110).Value & ",KprosDoro=" & LoadRslt.Fields(111).Value & ",KergazXart=" & LoadRslt.Fields(144).Value & ",KergodXart=" & LoadRslt.Fields(145).Value & ",KergazOga=" & LoadRslt.Fields(146).Value & ",KergodOga=" & LoadRslt.Fields(147).Value & ",Kfmy1=" & LoadRslt.Fields(148).Value & ",Kfmy2=" & LoadRslt.Fields(149).Value & ",Keee=" & LoadRslt.Fields(150).Value & ",Kmee1=" & LoadRslt.Fields(151).Value & ",Kmee2=" & LoadRslt.Fields(152).Value & ",Korom=" & LoadRslt.Fields(153).Value & ",KmoMisth=" & LoadRslt.Fields(247).Value & ",KlockRec=" & LoadRslt.Fields(157).Value & ",KlockApd=" & LoadRslt.Fields(158).Value & ",LastUpd='" & SqlQuote(LoadRslt.Fields(219).Value) & "',KdieHours=" & LoadRslt.Fields(220).Value & ",KapodTakt=" & LoadRslt.Fields(221).Value & ",KapodEk=" & LoadRslt.Fields(222).Value & ",Ksyntax=" & LoadRslt.Fields(223).Value & ",KanaTyp=" & LoadRslt.Fields(224).Value & ",Kused=" & LoadRslt.Fields(225).Value & ",KeisfAll=" & LoadRslt.Fields(246).Value & ",OthPrg=" & LoadRslt.Fields(248).Value & ",KposDec=" & LoadRslt.Fields(249).Value & ",KposMon=" & LoadRslt.Fields(250).Value & ",Kcovid='" & SqlQuote(LoadRslt.Fields(251).Value) & "' Where Ccode='" & SqlQuote(LoadRslt.Fields(0).Value) & "' And Ecode='" & SqlQuote(LoadRslt.Fields(1).Value) & "' And Ketos=" & LoadRslt.Fields(2).Value & " And Kmonth=" & LoadRslt.Fields(3).Value & " And Kapod=" & LoadRslt.Fields(4).Value, , CommandTypeEnum.adCmdText)
                ' The Ksposo columns are too regular to list, so the last update for this row is
                ' assembled in a loop into the shared Sql variable.
                Sql = "Update Kins Set "
                For I = 1 To 30
                    ' IIf pads one-digit counters, so I=5 gives Ksposo105 = Fields(163) and I=30
                    ' gives Ksposo130 = Fields(188). The first loop uses fields 159–188.
                    Sql = Sql & "Ksposo1" & IIf(I <= 9, "0" & I, I) & "=" & LoadRslt.Fields(I + 158).Value & ","
                Next
                For I = 1 To 30
                    Sql = Sql & "Ksposo2" & IIf(I <= 9, "0" & I, I) & "=" & LoadRslt.Fields(I + 188).Value & ","
                Next
                ' Each loop pass appends a trailing comma, so the last character is cut before
                ' WHERE is added; otherwise the SET list would end in ",".
                Sql = Microsoft.VisualBasic.Left(Sql, Len(Sql) - 1)
                ' The same five key values as the insert, quoted and unquoted in the same way,
                ' keep this update on the row created at the top of the pass.
                Sql = Sql & " Where Ccode='" & SqlQuote(LoadRslt.Fields(0).Value) & "' And Ecode='" & SqlQuote(LoadRslt.Fields(1).Value) & "' And Ketos=" & LoadRslt.Fields(2).Value & " And Kmonth=" & LoadRslt.Fields(3).Value & " And Kapod=" & LoadRslt.Fields(4).Value
                MisCon.Execute(Sql, , CommandTypeEnum.adCmdText)
                ' Advancing before the loop test lets Loop Until EOF stop right after the last row
                ' has been written. It also lets RowNo count rows already finished.
                LoadRslt.MoveNext()
                RowNo = RowNo + 1
                ' After the first row is copied, the label shows 1/total; RowNo reaches
                ' RecordCount on the last pass.
                Lbl.Text = "Μεταφορά κινήσεων..." & RowNo & "/" & LoadRslt.RecordCount
                ' Refresh redraws the label at once, because the loop keeps running without
                ' yielding, and the new text would otherwise not show until the end.
                Lbl.Refresh()
                Progbar.Value = Progbar.Value + 1

            Loop Until LoadRslt.EOF = True

        End If

        ' LoadRslt must be closed before the next Open on the same object, which happens for every
        ' table below.
        LoadRslt.Close()

        '*****************************************  KinsIst  *****************************************

        RowNo = 0
        ' KinsIst follows the same pattern as Kins, with a keyset cursor so RecordCount is known
        ' for the guard and the progress bar.
        LoadRslt.Open("Select * From KinsIst", LoadCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        ' Empty KinsIst is skipped as a whole; Progbar keeps the state left by the Kins section.
        If LoadRslt.RecordCount > 0 Then
            Progbar.Value = 0
            Progbar.Maximum = LoadRslt.RecordCount
            LoadRslt.MoveFirst()
            Do
                ' Creates the row with the key columns Ccode, Ecode, Ietos, Imonth and Iapod only;
                ' the update below needs this row to exist.
                MisCon.Execute("Insert Into KinsIst (Ccode,Ecode,Ietos,Imonth,Iapod) Values ('" & SqlQuote(LoadRslt.Fields(0).Value) & "','" & SqlQuote(LoadRslt.Fields(1).Value) & "'," & LoadRslt.Fields(2).Value & "," & LoadRslt.Fields(3).Value & "," & LoadRslt.Fields(4).Value & ")", , CommandTypeEnum.adCmdText)
                ' Fills source fields 5 through 105 in one statement, strictly in field order.
                ' Text columns such as IsymbStart, IepidCod, Iorario and Iepag are quoted through
                ' SqlQuote. The WHERE clause uses the five values just inserted, in the same order
                ' as in the insert.
                MisCon.Execute("Update KinsIst Set IasfKlash=" & LoadRslt.Fields(5).Value & ",Itekna=" & LoadRslt.Fields(6).Value & ",IsyntFmy=" & LoadRslt.Fields(7).Value & ",Ichild=" & LoadRslt.Fields(8).Value & ",Iekath=" & LoadRslt.Fields(9).Value & ",IyperTekm=" & LoadRslt.Fields(10).Value & ",IyperCalc=" & LoadRslt.Fields(11).Value & ",IasfHm=" & LoadRslt.Fields(12).Value & ",IypalOrom=" & LoadRslt.Fields(13).Value & ",IorioAsf=" & LoadRslt.Fields(14).Value & ",IeisfTekm=" & LoadRslt.Fields(15).Value & ",IamoibTekm=" & LoadRslt.Fields(16).Value & ",Iepox=" & LoadRslt.Fields(17).Value & ",Ieee=" & LoadRslt.Fields(18).Value & ",Imee=" & LoadRslt.Fields(19).Value & ",Iprosayx=" & LoadRslt.Fields(20).Value & ",IactSymb=" & LoadRslt.Fields(21).Value & ",IsymbStart='" & SqlQuote(LoadRslt.Fields(22).Value) & "',Iplhres=" & LoadRslt.Fields(23).Value & ",Ifull=" & LoadRslt.Fields(24).Value & ",Iweek=" & LoadRslt.Fields(25).Value & ",Ihours=" & LoadRslt.Fields(26).Value & ",IgenProyp=" & LoadRslt.Fields(27).Value & ",IkladProyp=" & LoadRslt.Fields(28).Value & ",IapolProyp=" & LoadRslt.Fields(29).Value & ",IsumDays=" & LoadRslt.Fields(30).Value & ",IcalcType=" & LoadRslt.Fields(31).Value & ",Imk=" & LoadRslt.Fields(32).Value & ",IepidCod='" & SqlQuote(LoadRslt.Fields(33).Value) & "',IepidAxia1=" & LoadRslt.Fields(34).Value & ",IepidAxia2=" & LoadRslt.Fields(35).Value & ",IepidAxia3=" & LoadRslt.Fields(36).Value & ",IepidAxia4=" & LoadRslt.Fields(37).Value & ",IepidAxia5=" & LoadRslt.Fields(38).Value & ",Iorario='" & SqlQuote(LoadRslt.Fields(39).Value) & "',Iores='" & SqlQuote(LoadRslt.Fields(40).Value) & "',Ikad='" & SqlQuote(LoadRslt.Fields(41).Value) & "',IkadEid='" & SqlQuote(LoadRslt.Fields(42).Value) & "',IeidAsf='" & SqlQuote(LoadRslt.Fields(43).Value) & "',IergMonth=" & LoadRslt.Fields(44).Value & ",Iepag='" & SqlQuote(LoadRslt.Fields(45).Value) & "',Imka=" & LoadRslt.Fields(46).Value & ",Iklash=" & LoadRslt.Fields(47).Value & ",IapolTyp=" & LoadRslt.Fields(48).Value & ",Itsmede=" & LoadRslt.Fields(49).Value & ",KposUsed1=" & LoadRslt.Fields(50).Value & ",KposUsed2=" & LoadRslt.Fields(51).Value & ",Kposaxia11=" & LoadRslt.Fields(52).Value & ",Kposaxia12=" & LoadRslt.Fields(53).Value & ",Kposaxia13=" & LoadRslt.Fields(54).Value & ",Kposaxia14=" & LoadRslt.Fields(55).Value & ",Kposaxia15=" & LoadRslt.Fields(56).Value & ",Kposaxia16=" & LoadRslt.Fields(57).Value & ",Kposaxia17=" & LoadRslt.Fields(58).Value & ",Kposaxia18=" & LoadRslt.Fields(59).Value & ",Kposaxia19=" & LoadRslt.Fields(60).Value & ",Kposaxia110=" & LoadRslt.Fields(61).Value & ",Kposaxia111=" & LoadRslt.Fields(62).Value & ",Kposaxia112=" & LoadRslt.Fields(63).Value & ",Kposaxia21=" & LoadRslt.Fields(64).Value & ",Kposaxia22=" & LoadRslt.Fields(65).Value & ",Kposaxia23=" & LoadRslt.Fields(66).Value & ",Kposaxia24=" & LoadRslt.Fields(67).Value & ",Kposaxia25=" & LoadRslt.Fields(68).Value & ",Kposaxia26=" & LoadRslt.Fields(69).Value & ",Kposaxia27=" & LoadRslt.Fields(70).Value & ",Kposaxia28=" & LoadRslt.Fields(71).Value & ",Kposaxia29=" & LoadRslt.Fields(72).Value & ",Kposaxia210=" & LoadRslt.Fields(73).Value & ",Kposaxia211=" & LoadRslt.Fields(74).Value & ",Kposaxia212=" & LoadRslt.Fields(75).Value & ",KepidDays=" & LoadRslt.Fields(76).Value & ",Ifor=" & LoadRslt.Fields(77).Value & ",KhasEpid=" & LoadRslt.Fields(78).Value & ",KuseSymb=" & LoadRslt.Fields(79).Value & ",IeisfAll=" & LoadRslt.Fields(80).Value & ",IorMhn=" & LoadRslt.Fields(81).Value & ",IorEtos=" & LoadRslt.Fields(82).Value & ",Idaskal=" & LoadRslt.Fields(83).Value & ",KhmerCh=" & LoadRslt.Fields(84).Value & ",IwrkArg=" & LoadRslt.Fields(85).Value & ",Ixart=" & LoadRslt.Fields(86).Value & ",I45=" & LoadRslt.Fields(87).Value & ",Exodo1=" & LoadRslt.Fields(88).Value & ",Exodo2=" & LoadRslt.Fields(89).Value & ",Exodo3=" & LoadRslt.Fields(90).Value & ",Exodo4=" & LoadRslt.Fields(91).Value & ",Exodo5=" & LoadRslt.Fields(92).Value & ",DaysYear01=" & LoadRslt.Fields(93).Value & ",DaysYear02=" & LoadRslt.Fields(94).Value & ",DaysYear03=" & LoadRslt.Fields(95).Value & ",DaysYear04=" & LoadRslt.Fields(96).Value & ",DaysYear05=" & LoadRslt.Fields(97).Value & ",DaysYear06=" & LoadRslt.Fields(98).Value & ",DaysYear07=" & LoadRslt.Fields(99).Value & ",DaysYear08=" & LoadRslt.Fields(100).Value & ",DaysYear09=" & LoadRslt.Fields(101).Value & ",DaysYear10=" & LoadRslt.Fields(102).Value & ",DaysYear11=" & LoadRslt.Fields(103).Value & ",DaysYear12=" & LoadRslt.Fields(104).Value & ",IadEidSk=" & LoadRslt.Fields(105).Value & " Where Ccode='" & SqlQuote(LoadRslt.Fields(0).Value) & "' And Ecode='" & SqlQuote(LoadRslt.Fields(1).Value) & "' And Ietos=" & LoadRslt.Fields(2).Value & " And Imonth=" & LoadRslt.Fields(3).Value & " And Iapod=" & LoadRslt.Fields(4).Value, , CommandTypeEnum.adCmdText)
                ' Move on first, then count, so the label shows rows finished against RecordCount,
                ' as in the Kins loop.
                LoadRslt.MoveNext()
                RowNo = RowNo + 1
                ' Same progress format as the Kins loop, with its own message text for this table.
                Lbl.Text = "Μεταφορά ιστορικών κινήσεων..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                Progbar.Value = Progbar.Value + 1
            Loop Until LoadRslt.EOF = True

        End If

        LoadRslt.Close()

        '*****************************************  KinsHmer  *****************************************

        RowNo = 0
        ' KinsHmer rows need no follow-up updates; one INSERT carries every column.
        LoadRslt.Open("Select * From KinsHmer", LoadCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        ' An empty KinsHmer leaves Progbar and Lbl showing the previous table's final values.
        If LoadRslt.RecordCount > 0 Then
            Progbar.Value = 0
            Progbar.Maximum = LoadRslt.RecordCount
            LoadRslt.MoveFirst()
            Do
                ' Copies fields 0 to 10 into the eleven listed columns, in order. The first two
                ' keys, Xhmer and the four Xores columns are quoted text, while Xetos, Xmonth, Xmo
                ' and XlstWeekHours are bare numbers.
                MisCon.Execute("Insert Into KinsHmer (Ccode,Ecode,Xetos,Xmonth,Xhmer,Xores1,Xores2,Xores3,Xores4,Xmo,XlstWeekHours) Values ('" & SqlQuote(LoadRslt.Fields(0).Value) & "','" & SqlQuote(LoadRslt.Fields(1).Value) & "'," & LoadRslt.Fields(2).Value & "," & LoadRslt.Fields(3).Value & ",'" & SqlQuote(LoadRslt.Fields(4).Value) & "','" & SqlQuote(LoadRslt.Fields(5).Value) & "','" & SqlQuote(LoadRslt.Fields(6).Value) & "','" & SqlQuote(LoadRslt.Fields(7).Value) & "','" & SqlQuote(LoadRslt.Fields(8).Value) & "'," & LoadRslt.Fields(9).Value & "," & LoadRslt.Fields(10).Value & ")", , CommandTypeEnum.adCmdText)
                LoadRslt.MoveNext()
                RowNo = RowNo + 1
                Lbl.Text = "Μεταφορά ωραρίων κινήσεων..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                ' Stays within Maximum because Maximum was reset to this table's RecordCount
                ' above.
                Progbar.Value = Progbar.Value + 1
            Loop Until LoadRslt.EOF = True

        End If

        LoadRslt.Close()

        '*****************************************  KinsAna  *****************************************

        RowNo = 0
        ' KinsAna is also copied with a single INSERT per row, again relying on the column order
        ' of Select *.
        LoadRslt.Open("Select * From KinsAna", LoadCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            Progbar.Value = 0
            Progbar.Maximum = LoadRslt.RecordCount
            LoadRslt.MoveFirst()
            Do
                ' The column list names 55 columns, and fields 0 to 54 fill them one to one, in
                ' order. Only Ccode and Ecode are quoted; all other values, including Aetos and
                ' Atype, are written as bare literals.
                MisCon.Execute("Insert Into KinsAna (Ccode,Ecode,Aetos,Amonth,Atype,Yapod,Yetos,Ymonth,Ymisthos,Yaxia01,Yaxia02,Yaxia03,Yaxia04,Yaxia05,Yaxia06,Yaxia07,Yaxia08,Yaxia09,Yaxia10,Yaxia11,Yaxia12,Yaxia3,YepidAxia1,YepidAxia2,YepidAxia3,YepidAxia4,YepidAxia5,YprosDoro,YergazAx1,YergazAx2,YergazAx3,YergazAx4,YergazAx5,YergazAx6,YergazAx7,YergazAx8,YergodAx1,YergodAx2,YergodAx3,YergodAx4,YergodAx5,YergodAx6,YergodAx7,YergodAx8,Yeee,Ysposo,Yfmy,YergazAx9,YergazAx10,YergazAx11,YergazAx12,YergodAx9,YergodAx10,YergodAx11,YergodAx12) Values ('" & SqlQuote(LoadRslt.Fields(0).Value) & "','" & SqlQuote(LoadRslt.Fields(1).Value) & "'," & LoadRslt.Fields(2).Value & "," & LoadRslt.Fields(3).Value & "," & LoadRslt.Fields(4).Value & "," & LoadRslt.Fields(5).Value & "," & LoadRslt.Fields(6).Value & "," & LoadRslt.Fields(7).Value & "," & LoadRslt.Fields(8).Value & "," & LoadRslt.Fields(9).Value & "," & LoadRslt.Fields(10).Value & "," & LoadRslt.Fields(11).Value & "," & LoadRslt.Fields(12).Value & "," & LoadRslt.Fields(13).Value & "," & LoadRslt.Fields(14).Value & "," & LoadRslt.Fields(15).Value & "," & LoadRslt.Fields(16).Value & "," & LoadRslt.Fields(17).Value & "," & LoadRslt.Fields(18).Value & "," & LoadRslt.Fields(19).Value & "," & LoadRslt.Fields(20).Value & "," & LoadRslt.Fields(21).Value & "," & LoadRslt.Fields(22).Value & "," & LoadRslt.Fields(23).Value & "," & LoadRslt.Fields(24).Value & "," & LoadRslt.Fields(25).Value & "," & LoadRslt.Fields(26).Value & "," & LoadRslt.Fields(27).Value & "," & LoadRslt.Fields(28).Value & "," & LoadRslt.Fields(29).Value & "," & LoadRslt.Fields(30).Value & "," & LoadRslt.Fields(31).Value & "," & LoadRslt.Fields(32).Value & "," & LoadRslt.Fields(33).Value & "," & LoadRslt.Fields(34).Value & "," & LoadRslt.Fields(35).Value & "," & LoadRslt.Fields(36).Value & "," & LoadRslt.Fields(37).Value & "," & LoadRslt.Fields(38).Value & "," & LoadRslt.Fields(39).Value & "," & LoadRslt.Fields(40).Value & "," & LoadRslt.Fields(41).Value & "," & LoadRslt.Fields(42).Value & "," & LoadRslt.Fields(43).Value & "," & LoadRslt.Fields(44).Value & "," & LoadRslt.Fields(45).Value & "," & LoadRslt.Fields(46).Value & "," & LoadRslt.Fields(47).Value & "," & LoadRslt.Fields(48).Value & "," & LoadRslt.Fields(49).Value & "," & LoadRslt.Fields(50).Value & "," & LoadRslt.Fields(51).Value & "," & LoadRslt.Fields(52).Value & "," & LoadRslt.Fields(53).Value & "," & LoadRslt.Fields(54).Value & ")", , CommandTypeEnum.adCmdText)
                LoadRslt.MoveNext()
                RowNo = RowNo + 1
                Lbl.Text = "Μεταφορά αναδρομικών κινήσεων..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                ' One increment per copied row, matching Maximum equal to RecordCount.
                Progbar.Value = Progbar.Value + 1
            Loop Until LoadRslt.EOF = True

        End If

        ' Closed so the KinsApd section can reopen LoadRslt.
        LoadRslt.Close()

        '*****************************************  KinsApd  *****************************************

        RowNo = 0
        ' KinsApd rows are also inserted whole, with no key-then-update step.
        LoadRslt.Open("Select * From KinsApd", LoadCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            Progbar.Value = 0
            Progbar.Maximum = LoadRslt.RecordCount
            LoadRslt.MoveFirst()
            Do
                ' Fields 0 to 18 fill the nineteen listed columns in order. Quoted text is used
                ' for the two leading codes, Apaket (field 14), Aapo (16) and Aeos (17). Every
                ' other field, including Aepik (15) and Apos (18), is pasted as a bare value.
                MisCon.Execute("Insert Into KinsApd (Ccode,Ecode,Aetos,Amonth,AapodType,AapdType,Adays,Ahmer,Aapod,AergazAx,AergodAx,Aeee,Amee,Akyriak,Apaket,Aepik,Aapo,Aeos,Apos) Values ('" & SqlQuote(LoadRslt.Fields(0).Value) & "','" & SqlQuote(LoadRslt.Fields(1).Value) & "'," & LoadRslt.Fields(2).Value & "," & LoadRslt.Fields(3).Value & "," & LoadRslt.Fields(4).Value & "," & LoadRslt.Fields(5).Value & "," & LoadRslt.Fields(6).Value & "," & LoadRslt.Fields(7).Value & "," & LoadRslt.Fields(8).Value & "," & LoadRslt.Fields(9).Value & "," & LoadRslt.Fields(10).Value & "," & LoadRslt.Fields(11).Value & "," & LoadRslt.Fields(12).Value & "," & LoadRslt.Fields(13).Value & ",'" & SqlQuote(LoadRslt.Fields(14).Value) & "'," & LoadRslt.Fields(15).Value & ",'" & SqlQuote(LoadRslt.Fields(16).Value) & "','" & SqlQuote(LoadRslt.Fields(17).Value) & "'," & LoadRslt.Fields(18).Value & ")", , CommandTypeEnum.adCmdText)
                LoadRslt.MoveNext()
                RowNo = RowNo + 1
                Lbl.Text = "Μεταφορά στοιχείων ΑΠΔ..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                ' As in the other sections, Value tops out at this table's own RecordCount.
                Progbar.Value = Progbar.Value + 1
            Loop Until LoadRslt.EOF = True

        End If

        LoadRslt.Close()

        '*****************************************  KinsYper  *****************************************

        RowNo = 0
        ' KinsYper is the last table copied; after its section the progress controls show its
        ' final count.
        LoadRslt.Open("Select * From KinsYper", LoadCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            Progbar.Value = 0
            Progbar.Maximum = LoadRslt.RecordCount
            LoadRslt.MoveFirst()
            Do
                ' Fields 0 to 10 fill the eleven listed columns. Ccode and Ecode are quoted,
                ' fields 2 to 5 (Yetos, Ymonth, Yday, Ytype) are bare numbers, and fields 6 to 10
                ' (Yapo through Repo) are quoted text.
                MisCon.Execute("Insert Into KinsYper (Ccode,Ecode,Yetos,Ymonth,Yday,Ytype,Yapo,Yeos,Oapo,Oeos,Repo) Values ('" & SqlQuote(LoadRslt.Fields(0).Value) & "','" & SqlQuote(LoadRslt.Fields(1).Value) & "'," & LoadRslt.Fields(2).Value & "," & LoadRslt.Fields(3).Value & "," & LoadRslt.Fields(4).Value & "," & LoadRslt.Fields(5).Value & ",'" & SqlQuote(LoadRslt.Fields(6).Value) & "','" & SqlQuote(LoadRslt.Fields(7).Value) & "','" & SqlQuote(LoadRslt.Fields(8).Value) & "','" & SqlQuote(LoadRslt.Fields(9).Value) & "','" & SqlQuote(LoadRslt.Fields(10).Value) & "')", , CommandTypeEnum.adCmdText)
                LoadRslt.MoveNext()
                RowNo = RowNo + 1
                Lbl.Text = "Μεταφορά στοιχείων υπερωριών..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                Progbar.Value = Progbar.Value + 1
            Loop Until LoadRslt.EOF = True

        End If

        ' LoadRslt is left closed when the method returns, after all six tables have been copied.
        LoadRslt.Close()

    End Sub

End Class
