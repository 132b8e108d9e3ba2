' Copies one company's movement data, table by table, from Lbmodule.MisCon into the open
' connection BackCon by building literal SQL text for every source row and running it with
' Execute. All six tables share the one Recordset RstRslt(0), so each table follows a fixed
' sequence: set and repaint Lbl(1), open a read-only keyset selection, add its count to Rowcnt,
' walk the rows, close the Recordset, step ProgBar and call DoEvents. Kins and KinsIst rows are
' written as a key-only Insert followed by Updates matched on that key. The other four tables take
' one full Insert per row. The VB alias supplies IIf and Left for assembling the generated Ksposo
' Update.
Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports System
Imports System.Reflection
Imports dao = Microsoft.Office.Interop.Access.Dao


Partial Public Class BackRestCmp
    Inherits System.Windows.Forms.Form


#Region "Δημιουργία αντ. σε νέο αρχείο απο παλιό"
    ''' <summary>
    ''' Copies every row of the company typed in Ccode from six tables on Lbmodule.MisCon into the
    ''' tables of the same name on BackCon: Kins, KinsIst, KinsHmer, KinsAna, KinsApd and KinsYper.
    ''' Each row becomes one or more SQL statements. Rowcnt grows by each table's source row count
    ''' before that table is copied, so after a failure the caller already holds the count of the
    ''' table that was in progress. No transaction is opened here, so a failing statement raises an
    ''' error out of this routine and the rows already written stay in BackCon. The progress bar
    ''' moves one step per table, six steps in all, even when a table has no rows for the company.
    ''' </summary>
    Private Sub BackCmp3(ByVal BackCon As ADODB.Connection, ByRef Rowcnt As Integer)

        ' Holds the generated Ksposo Update, restarted from "Update Kins Set " for every row.
        Dim QueryInsert As String
        ' A Byte covers this counter, which only runs from 1 to 30.
        Dim j As Byte

        'Παίρνει μεταφορά Κινήσεων
        Lbl(1).Text = "Μεταφορά κινήσεων..."
        ' Repaints at once, because the copy that follows blocks the UI thread until the table is
        ' done.
        Lbl(1).Refresh()
        ' Select * ties Fields(n) to the physical column order of the source table, and every
        ' statement below indexes by that order. The keyset cursor matters because ADO reports
        ' RecordCount as -1 for a forward-only cursor, which would fail the > 0 test and skip the
        ' table. The filter trims Ccode.Text and doubles any apostrophe, so a code containing one
        ' still forms a valid literal and matches.
        RstRslt(0).Open("Select * From Kins Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", Lbmodule.MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        ' The Do ... Loop Until tests EOF only after the body has run, so this count check is what
        ' keeps an empty result from reading fields at EOF.
        If RstRslt(0).RecordCount > 0 Then
            ' Counted before any row is written, so Rowcnt reflects rows read from the source, not
            ' rows successfully copied.
            Rowcnt = Rowcnt + RstRslt(0).RecordCount
            ' Places the cursor on the first Kins row. The Do body reads Fields before any EOF
            ' test, so the loop needs this position to be a real row, which the RecordCount check
            ' above has already guaranteed.
            RstRslt(0).MoveFirst()
            ' Each pass sends five statements for one source row: the key Insert, three fixed
            ' Updates and the generated Ksposo Update, so 100 Kins rows cost 500 round trips to
            ' BackCon. The Insert values and every Where clause build the key from the same
            ' expressions: quoted, apostrophe-doubled Fields(0) and Fields(1), and CStr of
            ' Fields(2) to Fields(4). That is why each Update matches the row the Insert just
            ' wrote. A Null Ccode or Ecode becomes '' in both places and still matches, while a
            ' Null in Ketos, Kmonth or Kapod makes CStr raise before the Insert is sent.
            Do
                ' Only the five key columns are inserted here. Every other Kins column is filled
                ' by the Updates that follow, and each of them finds this row through the same
                ' Where on Ccode, Ecode, Ketos, Kmonth and Kapod. The Insert has to run first,
                ' because an Update that matches no row changes nothing and raises no error.
                BackCon.Execute("Insert Into Kins (Ccode,Ecode,Ketos,Kmonth,Kapod) " & _
                             "Values (" & _
                             "'" & Replace(RstRslt(0).Fields(0).Value & "", "'", "''") & "'," & _
                             "'" & Replace(RstRslt(0).Fields(1).Value & "", "'", "''") & "'," & _
                            CStr(RstRslt(0).Fields(2).Value) & "," & _
                            CStr(RstRslt(0).Fields(3).Value) & "," & _
                            CStr(RstRslt(0).Fields(4).Value) & ")",
                            Missing.Value, ADODB.CommandTypeEnum.adCmdText)

                ' Fields 5 to 69 are copied in source order. Text columns are appended to "" so a
                ' Null becomes an empty string. Numeric columns go through CStr and are written
                ' unquoted, so they must hold a value in the source.
                BackCon.Execute("Update Kins Set " & _
                                "Khmeres=" & CStr(RstRslt(0).Fields(5).Value) & "," & _
                                "Khour=" & CStr(RstRslt(0).Fields(6).Value) & "," & _
                                "Kdays=" & CStr(RstRslt(0).Fields(7).Value) & "," & _
                                "Kkyriak=" & CStr(RstRslt(0).Fields(8).Value) & "," & _
                                "Khours01=" & CStr(RstRslt(0).Fields(9).Value) & "," & _
                                "Khours02=" & CStr(RstRslt(0).Fields(10).Value) & "," & _
                                "Khours03=" & CStr(RstRslt(0).Fields(11).Value) & "," & _
                                "Khours04=" & CStr(RstRslt(0).Fields(12).Value) & "," & _
                                "Khours05=" & CStr(RstRslt(0).Fields(13).Value) & "," & _
                                "Khours06=" & CStr(RstRslt(0).Fields(14).Value) & "," & _
                                "Khours07=" & CStr(RstRslt(0).Fields(15).Value) & "," & _
                                "Khours08=" & CStr(RstRslt(0).Fields(16).Value) & "," & _
                                "Khours09=" & CStr(RstRslt(0).Fields(17).Value) & "," & _
                                "Khours10=" & CStr(RstRslt(0).Fields(18).Value) & "," & _
                                "Khours11=" & CStr(RstRslt(0).Fields(19).Value) & "," & _
                                "Khours12=" & CStr(RstRslt(0).Fields(20).Value) & "," & _
                                "Ktakt='" & Replace(RstRslt(0).Fields(21).Value & "", "'", "''") & "'," & _
                                "KhoursSyn1=" & CStr(RstRslt(0).Fields(22).Value) & "," & _
                                "KhoursSyn2=" & CStr(RstRslt(0).Fields(23).Value) & "," & _
                                "KhoursSyn3=" & CStr(RstRslt(0).Fields(24).Value) & "," & _
                                "KhoursSyn4=" & CStr(RstRslt(0).Fields(25).Value) & "," & _
                                "KepidCod='" & Replace(RstRslt(0).Fields(26).Value & "", "'", "''") & "'," & _
                                "KtamCod='" & Replace(RstRslt(0).Fields(27).Value & "", "'", "''") & "'," & _
                                "Kypo='" & Replace(RstRslt(0).Fields(28).Value & "", "'", "''") & "'," & _
                                "Kepid='" & Replace(RstRslt(0).Fields(29).Value & "", "'", "''") & "'," & _
                                "KepidAx=" & CStr(RstRslt(0).Fields(30).Value) & "," & _
                                "Kscode='" & Replace(RstRslt(0).Fields(31).Value & "", "'", "''") & "'," & _
                                "Kspin='" & Replace(RstRslt(0).Fields(32).Value & "", "'", "''") & "'," & _
                                "Ksepid='" & Replace(RstRslt(0).Fields(33).Value & "", "'", "''") & "'," & _
                                "Ksypol='" & Replace(RstRslt(0).Fields(34).Value & "", "'", "''") & "'," & _
                                "Ksetos=" & CStr(RstRslt(0).Fields(35).Value) & "," & _
                                "Ksmon=" & CStr(RstRslt(0).Fields(36).Value) & "," & _
                                "KdtAsth1=" & CStr(RstRslt(0).Fields(37).Value) & "," & _
                                "KdtAsth2=" & CStr(RstRslt(0).Fields(38).Value) & "," & _
                                "KdtAsth3=" & CStr(RstRslt(0).Fields(39).Value) & "," & _
                                "KdtAsth4=" & CStr(RstRslt(0).Fields(40).Value) & "," & _
                                "KdtAsth5=" & CStr(RstRslt(0).Fields(41).Value) & "," & _
                                "KdtAsth6=" & CStr(RstRslt(0).Fields(42).Value) & "," & _
                                "KhrAsth1=" & CStr(RstRslt(0).Fields(43).Value) & "," & _
                                "KhrAsth2=" & CStr(RstRslt(0).Fields(44).Value) & "," & _
                                "KhrAsth3=" & CStr(RstRslt(0).Fields(45).Value) & "," & _
                                "KhrAsth4=" & CStr(RstRslt(0).Fields(46).Value) & "," & _
                                "KhrAsth5=" & CStr(RstRslt(0).Fields(47).Value) & "," & _
                                "KhrAsth6=" & CStr(RstRslt(0).Fields(48).Value) & "," & _
                                "KprAsth1=" & CStr(RstRslt(0).Fields(49).Value) & "," & _
                                "KprAsth2=" & CStr(RstRslt(0).Fields(50).Value) & "," & _
                                "KprAsth3=" & CStr(RstRslt(0).Fields(51).Value) & "," & _
                                "KprAsth4=" & CStr(RstRslt(0).Fields(52).Value) & "," & _
                                "KprAsth5=" & CStr(RstRslt(0).Fields(53).Value) & "," & _
                                "KprAsth6=" & CStr(RstRslt(0).Fields(54).Value) & "," & _
                                "KasthDt1='" & Replace(RstRslt(0).Fields(55).Value & "", "'", "''") & "'," & _
                                "KasthDt2='" & Replace(RstRslt(0).Fields(56).Value & "", "'", "''") & "'," & _
                                "KasthDt3='" & Replace(RstRslt(0).Fields(57).Value & "", "'", "''") & "'," & _
                                "KasthDt4='" & Replace(RstRslt(0).Fields(58).Value & "", "'", "''") & "'," & _
                                "KasthDt5='" & Replace(RstRslt(0).Fields(59).Value & "", "'", "''") & "'," & _
                                "KasthDt6='" & Replace(RstRslt(0).Fields(60).Value & "", "'", "''") & "'," & _
                                "KflAsth='" & Replace(RstRslt(0).Fields(61).Value & "", "'", "''") & "'," & _
                                "KeggHm=" & CStr(RstRslt(0).Fields(62).Value) & "," & _
                                "KeggHours=" & CStr(RstRslt(0).Fields(63).Value) & "," & _
                                "Khmerol='" & Replace(RstRslt(0).Fields(64).Value & "", "'", "''") & "'," & _
                                "Kefap='" & Replace(RstRslt(0).Fields(65).Value & "", "'", "''") & "'," & _
                                "Kparat='" & Replace(RstRslt(0).Fields(66).Value & "", "'", "''") & "'," & _
                                "Kkyliom=" & CStr(RstRslt(0).Fields(67).Value) & "," & _
                                "Koikodom=" & CStr(RstRslt(0).Fields(68).Value) & "," & _
                                "Kflag=" & CStr(RstRslt(0).Fields(69).Value) & " " & _
                                "Where Ccode='" & Replace(RstRslt(0).Fields(0).Value & "", "'", "''") & "' And " & _
                                "Ecode='" & Replace(RstRslt(0).Fields(1).Value & "", "'", "''") & "' And " & _
                                "Ketos=" & CStr(RstRslt(0).Fields(2).Value) & " And " & _
                                "Kmonth=" & CStr(RstRslt(0).Fields(3).Value) & " And " & _
                                "Kapod=" & CStr(RstRslt(0).Fields(4).Value) & "",
                                 Missing.Value, ADODB.CommandTypeEnum.adCmdText)

                ' Kins values are read by ordinal, and across the Insert and the four Updates
                ' every ordinal from 0 to 251 is written exactly once. The Insert takes 0–4 and
                ' the previous Update takes 5–69. This statement takes 112–143, 154–156 and
                ' 226–246. The next one takes 70–111, 144–153, 157–158, 219–225 and 247–251, and
                ' the generated one takes 159–218. A new source column needs its ordinal added to
                ' one of these lists. Reusing or skipping an ordinal writes a wrong or default
                ' value with no error.
                BackCon.Execute("Update Kins Set " & _
                               "KergazAx11=" & CStr(RstRslt(0).Fields(112).Value) & "," & _
                               "KergazAx12=" & CStr(RstRslt(0).Fields(113).Value) & "," & _
                               "KergazAx13=" & CStr(RstRslt(0).Fields(114).Value) & "," & _
                               "KergazAx14=" & CStr(RstRslt(0).Fields(115).Value) & "," & _
                               "KergazAx15=" & CStr(RstRslt(0).Fields(116).Value) & "," & _
                               "KergazAx16=" & CStr(RstRslt(0).Fields(117).Value) & "," & _
                               "KergazAx17=" & CStr(RstRslt(0).Fields(118).Value) & "," & _
                               "KergazAx18=" & CStr(RstRslt(0).Fields(119).Value) & "," & _
                               "KergodAx11=" & CStr(RstRslt(0).Fields(120).Value) & "," & _
                               "KergodAx12=" & CStr(RstRslt(0).Fields(121).Value) & "," & _
                               "KergodAx13=" & CStr(RstRslt(0).Fields(122).Value) & "," & _
                               "KergodAx14=" & CStr(RstRslt(0).Fields(123).Value) & "," & _
                               "KergodAx15=" & CStr(RstRslt(0).Fields(124).Value) & "," & _
                               "KergodAx16=" & CStr(RstRslt(0).Fields(125).Value) & "," & _
                               "KergodAx17=" & CStr(RstRslt(0).Fields(126).Value) & "," & _
                               "KergodAx18=" & CStr(RstRslt(0).Fields(127).Value) & "," & _
                               "KergazAx21=" & CStr(RstRslt(0).Fields(128).Value) & "," & _
                               "KergazAx22=" & CStr(RstRslt(0).Fields(129).Value) & "," & _
                               "KergazAx23=" & CStr(RstRslt(0).Fields(130).Value) & "," & _
                               "KergazAx24=" & CStr(RstRslt(0).Fields(131).Value) & "," & _
                               "KergazAx25=" & CStr(RstRslt(0).Fields(132).Value) & "," & _
                               "KergazAx26=" & CStr(RstRslt(0).Fields(133).Value) & "," & _
                               "KergazAx27=" & CStr(RstRslt(0).Fields(134).Value) & "," & _
                               "KergazAx28=" & CStr(RstRslt(0).Fields(135).Value) & "," & _
                               "KergodAx21=" & CStr(RstRslt(0).Fields(136).Value) & "," & _
                               "KergodAx22=" & CStr(RstRslt(0).Fields(137).Value) & "," & _
                               "KergodAx23=" & CStr(RstRslt(0).Fields(138).Value) & "," & _
                               "KergodAx24=" & CStr(RstRslt(0).Fields(139).Value) & "," & _
                               "KergodAx25=" & CStr(RstRslt(0).Fields(140).Value) & "," & _
                               "KergodAx26=" & CStr(RstRslt(0).Fields(141).Value) & "," & _
                               "KergodAx27=" & CStr(RstRslt(0).Fields(142).Value) & "," & _
                               "KergodAx28=" & CStr(RstRslt(0).Fields(143).Value) & "," & _
                               "Kadeia1='" & Replace(RstRslt(0).Fields(154).Value & "", "'", "''") & "'," & _
                               "Kadeia2='" & Replace(RstRslt(0).Fields(155).Value & "", "'", "''") & "'," & _
                               "Kadeia3='" & Replace(RstRslt(0).Fields(156).Value & "", "'", "''") & "'," & _
                               "KergazAx19=" & CStr(RstRslt(0).Fields(226).Value) & "," & _
                               "KergazAx110=" & CStr(RstRslt(0).Fields(227).Value) & "," & _
                               "KergazAx111=" & CStr(RstRslt(0).Fields(228).Value) & "," & _
                               "KergazAx112=" & CStr(RstRslt(0).Fields(229).Value) & "," & _
                               "KergazAx29=" & CStr(RstRslt(0).Fields(230).Value) & "," & _
                               "KergazAx210=" & CStr(RstRslt(0).Fields(231).Value) & "," & _
                               "KergazAx211=" & CStr(RstRslt(0).Fields(232).Value) & "," & _
                               "KergazAx212=" & CStr(RstRslt(0).Fields(233).Value) & "," & _
                               "KergodAx19=" & CStr(RstRslt(0).Fields(234).Value) & "," & _
                               "KergodAx110=" & CStr(RstRslt(0).Fields(235).Value) & "," & _
                               "KergodAx111=" & CStr(RstRslt(0).Fields(236).Value) & "," & _
                               "KergodAx112=" & CStr(RstRslt(0).Fields(237).Value) & "," & _
                               "KergodAx29=" & CStr(RstRslt(0).Fields(238).Value) & "," & _
                               "KergodAx210=" & CStr(RstRslt(0).Fields(239).Value) & "," & _
                               "KergodAx211=" & CStr(RstRslt(0).Fields(240).Value) & "," & _
                               "KergodAx212=" & CStr(RstRslt(0).Fields(241).Value) & "," & _
                               "KepidT=" & CStr(RstRslt(0).Fields(242).Value) & "," & _
                               "Ksympl=" & CStr(RstRslt(0).Fields(243).Value) & "," & _
                               "Kpetos=" & CStr(RstRslt(0).Fields(244).Value) & "," & _
                               "Kpmon=" & CStr(RstRslt(0).Fields(245).Value) & "," & _
                               "KeisfAll=" & CStr(RstRslt(0).Fields(246).Value) & " " & _
                               "Where Ccode='" & Replace(RstRslt(0).Fields(0).Value & "", "'", "''") & "' And " & _
                               "Ecode='" & Replace(RstRslt(0).Fields(1).Value & "", "'", "''") & "' And " & _
                               "Ketos=" & CStr(RstRslt(0).Fields(2).Value) & " And " & _
                               "Kmonth=" & CStr(RstRslt(0).Fields(3).Value) & " And " & _
                               "Kapod=" & CStr(RstRslt(0).Fields(4).Value) & "",
                               Missing.Value, ADODB.CommandTypeEnum.adCmdText)


                ' Fields 70–111, 144–153, 157–158, 219–225 and 247–251 are copied here. LastUpd is
                ' quoted from CStr of the source value without the "" append, so that value must
                ' not be Null.
                BackCon.Execute("Update Kins Set " & _
                                "Kmisthos=" & CStr(RstRslt(0).Fields(70).Value) & "," & _
                                "Kaxia01=" & CStr(RstRslt(0).Fields(71).Value) & "," & _
                                "Kaxia02=" & CStr(RstRslt(0).Fields(72).Value) & "," & _
                                "Kaxia03=" & CStr(RstRslt(0).Fields(73).Value) & "," & _
                                "Kaxia04=" & CStr(RstRslt(0).Fields(74).Value) & "," & _
                                "Kaxia05=" & CStr(RstRslt(0).Fields(75).Value) & "," & _
                                "Kaxia06=" & CStr(RstRslt(0).Fields(76).Value) & "," & _
                                "Kaxia07=" & CStr(RstRslt(0).Fields(77).Value) & "," & _
                                "Kaxia08=" & CStr(RstRslt(0).Fields(78).Value) & "," & _
                                "Kaxia09=" & CStr(RstRslt(0).Fields(79).Value) & "," & _
                                "Kaxia10=" & CStr(RstRslt(0).Fields(80).Value) & "," & _
                                "Kaxia11=" & CStr(RstRslt(0).Fields(81).Value) & "," & _
                                "Kaxia12=" & CStr(RstRslt(0).Fields(82).Value) & "," & _
                                "Kaxia3=" & CStr(RstRslt(0).Fields(83).Value) & "," & _
                                "Kepidoma=" & CStr(RstRslt(0).Fields(84).Value) & "," & _
                                "KepidAxia1=" & CStr(RstRslt(0).Fields(85).Value) & "," & _
                                "KepidAxia2=" & CStr(RstRslt(0).Fields(86).Value) & "," & _
                                "KepidAxia3=" & CStr(RstRslt(0).Fields(87).Value) & "," & _
                                "KepidAxia4=" & CStr(RstRslt(0).Fields(88).Value) & "," & _
                                "KepidAxia5=" & CStr(RstRslt(0).Fields(89).Value) & "," & _
                                "Kprokat1=" & CStr(RstRslt(0).Fields(90).Value) & "," & _
                                "Kprokat2=" & CStr(RstRslt(0).Fields(91).Value) & "," & _
                                "Kprokat3=" & CStr(RstRslt(0).Fields(92).Value) & "," & _
                                "Kprokat4=" & CStr(RstRslt(0).Fields(93).Value) & "," & _
                                "Kanadrom=" & CStr(RstRslt(0).Fields(94).Value) & "," & _
                                "KanNoEisf=" & CStr(RstRslt(0).Fields(95).Value) & "," & _
                                "KanStEt=" & CStr(RstRslt(0).Fields(96).Value) & "," & _
                                "KanEndEt=" & CStr(RstRslt(0).Fields(97).Value) & "," & _
                                "KanStMon=" & CStr(RstRslt(0).Fields(98).Value) & "," & _
                                "KanEndMon=" & CStr(RstRslt(0).Fields(99).Value) & "," & _
                                "Kprim=" & CStr(RstRslt(0).Fields(100).Value) & "," & _
                                "KprStEt=" & CStr(RstRslt(0).Fields(101).Value) & "," & _
                                "KprEndEt=" & CStr(RstRslt(0).Fields(102).Value) & "," & _
                                "KprStMon=" & CStr(RstRslt(0).Fields(103).Value) & "," & _
                                "KprEndMon=" & CStr(RstRslt(0).Fields(104).Value) & "," & _
                                "Kisol=" & CStr(RstRslt(0).Fields(105).Value) & "," & _
                                "KisStEt=" & CStr(RstRslt(0).Fields(106).Value) & "," & _
                                "KisEndEt=" & CStr(RstRslt(0).Fields(107).Value) & "," & _
                                "KisStMon=" & CStr(RstRslt(0).Fields(108).Value) & "," & _
                                "KisEndMon=" & CStr(RstRslt(0).Fields(109).Value) & "," & _
                                "Kdaneio=" & CStr(RstRslt(0).Fields(110).Value) & "," & _
                                "KprosDoro=" & CStr(RstRslt(0).Fields(111).Value) & "," & _
                                "KergazXart=" & CStr(RstRslt(0).Fields(144).Value) & "," & _
                                "KergodXart=" & CStr(RstRslt(0).Fields(145).Value) & "," & _
                                "KergazOga=" & CStr(RstRslt(0).Fields(146).Value) & "," & _
                                "KergodOga=" & CStr(RstRslt(0).Fields(147).Value) & "," & _
                                "Kfmy1=" & CStr(RstRslt(0).Fields(148).Value) & "," & _
                                "Kfmy2=" & CStr(RstRslt(0).Fields(149).Value) & "," & _
                                "Keee=" & CStr(RstRslt(0).Fields(150).Value) & "," & _
                                "Kmee1=" & CStr(RstRslt(0).Fields(151).Value) & "," & _
                                "Kmee2=" & CStr(RstRslt(0).Fields(152).Value) & "," & _
                                "Korom=" & CStr(RstRslt(0).Fields(153).Value) & "," & _
                                "KmoMisth=" & CStr(RstRslt(0).Fields(247).Value) & "," & _
                                "KlockRec=" & CStr(RstRslt(0).Fields(157).Value) & "," & _
                                "KlockApd=" & CStr(RstRslt(0).Fields(158).Value) & "," & _
                                "LastUpd='" & Replace(CStr(RstRslt(0).Fields(219).Value), "'", "''") & "'," & _
                                "KdieHours=" & CStr(RstRslt(0).Fields(220).Value) & "," & _
                                "KapodTakt=" & CStr(RstRslt(0).Fields(221).Value) & "," & _
                                "KapodEk=" & CStr(RstRslt(0).Fields(222).Value) & "," & _
                                "Ksyntax=" & CStr(RstRslt(0).Fields(223).Value) & "," & _
                                "KanaTyp=" & CStr(RstRslt(0).Fields(224).Value) & "," & _
                                "Kused=" & CStr(RstRslt(0).Fields(225).Value) & "," & _
                                "OthPrg=" & CStr(RstRslt(0).Fields(248).Value) & "," & _
                                "KposDec=" & CStr(RstRslt(0).Fields(249).Value) & "," & _
                                "KposMon=" & CStr(RstRslt(0).Fields(250).Value) & "," & _
                                "Kcovid='" & Replace(RstRslt(0).Fields(251).Value & "", "'", "''") & "' " & _
                                "Where Ccode='" & Replace(RstRslt(0).Fields(0).Value & "", "'", "''") & "' And " & _
                                "Ecode='" & Replace(RstRslt(0).Fields(1).Value & "", "'", "''") & "' And " & _
                                "Ketos=" & CStr(RstRslt(0).Fields(2).Value) & " And " & _
                                "Kmonth=" & CStr(RstRslt(0).Fields(3).Value) & " And " & _
                                "Kapod=" & CStr(RstRslt(0).Fields(4).Value) & "",
                                Missing.Value, ADODB.CommandTypeEnum.adCmdText)


                ' Builds one Update for the 60 Ksposo columns, padding j to two digits. In the
                ' first loop, j = 1 gives Ksposo101 from Fields(159) and j = 30 gives Ksposo130
                ' from Fields(188). The second loop runs from Ksposo201 with Fields(189) to
                ' Ksposo230 with Fields(218). The source must therefore keep these 60 values at
                ' ordinals 159 to 218 in this order.
                QueryInsert = "Update Kins Set "
                ' QueryInsert was just reset to "Update Kins Set ", so nothing from the previous
                ' row carries over. The counter j is a Byte, but j + 158 is worked out as an
                ' Integer because 158 is an Integer literal. Across this loop it reads every
                ' ordinal from 159 to 188 exactly once.
                For j = 1 To 30
                    ' IIf evaluates both branches before choosing, which costs nothing here since
                    ' each is a plain string build. The pad keeps every name at two digits: j = 9
                    ' gives Ksposo109 and j = 10 gives Ksposo110, whereas j = 1 unpadded would
                    ' produce Ksposo11. Each value is written unquoted through CStr, and CStr
                    ' raises InvalidCastException on a DBNull. One Null among these fields
                    ' therefore stops the routine before the statement is sent, with the row's
                    ' Insert and first three Updates already written.
                    QueryInsert = QueryInsert & "Ksposo1" & VB.IIf(j <= 9, "0" & CStr(j), CStr(j)) & "=" & _
                        CStr(RstRslt(0).Fields(j + 158).Value) & ","
                Next j

                ' Appends to the same QueryInsert rather than starting a new one, so after this
                ' loop the text holds 60 assignments, each followed by a comma, and one Execute
                ' writes them all.
                For j = 1 To 30
                    ' The offset 188 continues where the first loop stopped: its last read was
                    ' Fields(188) at j = 30, and this loop's first read is Fields(189) at j = 1,
                    ' so no ordinal between 159 and 218 is read twice or skipped.
                    QueryInsert = QueryInsert & "Ksposo2" & VB.IIf(j <= 9, "0" & CStr(j), CStr(j)) & "=" & _
                        CStr(RstRslt(0).Fields(j + 188).Value) & ","
                Next j
                ' Removes the comma left after the last pair, for example "...,Ksposo230=0,"
                ' becomes "...,Ksposo230=0". Both loops always run, so there is always exactly one
                ' trailing comma to drop.
                QueryInsert = VB.Left(QueryInsert, Len(QueryInsert) - 1)
                ' Uses the same five-column key as the other Kins Updates. The leading space keeps
                ' "Where" from joining the last value.
                QueryInsert = QueryInsert & " Where Ccode='" & Replace(RstRslt(0).Fields(0).Value & "", "'", "''") & "' And " & _
                    "Ecode='" & Replace(RstRslt(0).Fields(1).Value & "", "'", "''") & "' And " & _
                    "Ketos=" & CStr(RstRslt(0).Fields(2).Value) & " And " & _
                    "Kmonth=" & CStr(RstRslt(0).Fields(3).Value) & " And " & _
                    "Kapod=" & CStr(RstRslt(0).Fields(4).Value) & ""
                ' Runs last for the row, after the Insert and the three fixed Updates. If BackCon
                ' already held another row with the same five key values, this Update and the
                ' three before it would write into that row as well, since the Where clause
                ' matches on those five columns alone.
                BackCon.Execute(QueryInsert, _
                                Missing.Value, ADODB.CommandTypeEnum.adCmdText)

                ' Must move on before the EOF test; without it the same row would be inserted
                ' again without end.
                RstRslt(0).MoveNext()
            Loop Until RstRslt(0).EOF
        End If
        ' Must be closed before the same Recordset object is opened on the next table, because ADO
        ' raises an error when Open is called on an open Recordset.
        RstRslt(0).Close()
        ' Advances after each table whether or not rows were found. The bar's Maximum must leave
        ' room for six steps from this routine, since Windows Forms throws when Value goes past
        ' Maximum.
        ProgBar.Value = ProgBar.Value + 1
        ' Lets queued window messages run so the label and bar repaint between tables. The row
        ' loops themselves never yield, so the form stays unresponsive while a large table is
        ' copied.
        System.Windows.Forms.Application.DoEvents()

        ' The caption switches only after the Kins Recordset has been closed and the bar stepped,
        ' so if Kins fails partway the form still shows the Kins caption while the error leaves
        ' the routine.
        Lbl(1).Text = "Μεταφορά ιστορικών κινήσεων..."
        ' Without this Refresh the new caption would wait for the next DoEvents, and that call
        ' comes only after every KinsIst row has been copied.
        Lbl(1).Refresh()




        ' Same selection and cursor rule as for Kins. KinsIst rows are keyed by Ccode, Ecode,
        ' Ietos, Imonth and Iapod.
        RstRslt(0).Open("Select * From KinsIst Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", Lbmodule.MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        ' When the company has no KinsIst rows the whole block is skipped, yet the Close, the bar
        ' step and the DoEvents below still run, so the progress bar counts tables handled rather
        ' than rows found.
        If RstRslt(0).RecordCount > 0 Then
            ' Worked example: entering with Rowcnt = 0, 120 Kins rows and 40 KinsIst rows leave
            ' Rowcnt at 160 at this point, before any KinsIst row is written. Rowcnt is ByRef, so
            ' the caller's variable holds each addition at once.
            Rowcnt = Rowcnt + RstRslt(0).RecordCount
            ' Positions on the first KinsIst row so the Do body, which reads Fields before it
            ' tests EOF, starts on real data.
            RstRslt(0).MoveFirst()

            ' Each pass sends two statements, the key Insert and one Update for the other 101
            ' columns, so n KinsIst rows cost 2n round trips. As in Kins, the Update's Where
            ' repeats the exact key expressions used in the Insert, which is what lets it find the
            ' new row.
            Do
                ' Inserts the key columns first. The Update below fills the rest and must find
                ' this row by the same five values.
                BackCon.Execute("Insert Into KinsIst (Ccode,Ecode,Ietos,Imonth,Iapod) " & _
                                "Values (" & _
                                "'" & Replace(RstRslt(0).Fields(0).Value & "", "'", "''") & "'," & _
                                "'" & Replace(RstRslt(0).Fields(1).Value & "", "'", "''") & "'," & _
                               CStr(RstRslt(0).Fields(2).Value) & "," & _
                               CStr(RstRslt(0).Fields(3).Value) & "," & _
                               CStr(RstRslt(0).Fields(4).Value) & ")",
                               Missing.Value, ADODB.CommandTypeEnum.adCmdText)

                ' One statement covers ordinals 5 to 105 in order. Fields 22, 33, 39–43 and 45 are
                ' text and quoted; the rest are numeric, unquoted and must not be Null.
                BackCon.Execute("Update KinsIst Set " & _
                                "IasfKlash=" & CStr(RstRslt(0).Fields(5).Value) & "," & _
                                "Itekna=" & CStr(RstRslt(0).Fields(6).Value) & "," & _
                                "IsyntFmy=" & CStr(RstRslt(0).Fields(7).Value) & "," & _
                                "Ichild=" & CStr(RstRslt(0).Fields(8).Value) & "," & _
                                "Iekath=" & CStr(RstRslt(0).Fields(9).Value) & "," & _
                                "IyperTekm=" & CStr(RstRslt(0).Fields(10).Value) & "," & _
                                "IyperCalc=" & CStr(RstRslt(0).Fields(11).Value) & "," & _
                                "IasfHm=" & CStr(RstRslt(0).Fields(12).Value) & "," & _
                                "IypalOrom=" & CStr(RstRslt(0).Fields(13).Value) & "," & _
                                "IorioAsf=" & CStr(RstRslt(0).Fields(14).Value) & "," & _
                                "IeisfTekm=" & CStr(RstRslt(0).Fields(15).Value) & "," & _
                                "IamoibTekm=" & CStr(RstRslt(0).Fields(16).Value) & "," & _
                                "Iepox=" & CStr(RstRslt(0).Fields(17).Value) & "," & _
                                "Ieee=" & CStr(RstRslt(0).Fields(18).Value) & "," & _
                                "Imee=" & CStr(RstRslt(0).Fields(19).Value) & "," & _
                                "Iprosayx=" & CStr(RstRslt(0).Fields(20).Value) & "," & _
                                "IactSymb=" & CStr(RstRslt(0).Fields(21).Value) & "," & _
                                "IsymbStart='" & Replace(RstRslt(0).Fields(22).Value & "", "'", "''") & "'," & _
                                "Iplhres=" & CStr(RstRslt(0).Fields(23).Value) & "," & _
                                "Ifull=" & CStr(RstRslt(0).Fields(24).Value) & "," & _
                                "Iweek=" & CStr(RstRslt(0).Fields(25).Value) & "," & _
                                "Ihours=" & CStr(RstRslt(0).Fields(26).Value) & "," & _
                                "IgenProyp=" & CStr(RstRslt(0).Fields(27).Value) & "," & _
                                "IkladProyp=" & CStr(RstRslt(0).Fields(28).Value) & "," & _
                                "IapolProyp=" & CStr(RstRslt(0).Fields(29).Value) & "," & _
                                "IsumDays=" & CStr(RstRslt(0).Fields(30).Value) & "," & _
                                "IcalcType=" & CStr(RstRslt(0).Fields(31).Value) & "," & _
                                "Imk=" & CStr(RstRslt(0).Fields(32).Value) & "," & _
                                "IepidCod='" & Replace(RstRslt(0).Fields(33).Value & "", "'", "''") & "'," & _
                                "IepidAxia1=" & CStr(RstRslt(0).Fields(34).Value) & "," & _
                                "IepidAxia2=" & CStr(RstRslt(0).Fields(35).Value) & "," & _
                                "IepidAxia3=" & CStr(RstRslt(0).Fields(36).Value) & "," & _
                                "IepidAxia4=" & CStr(RstRslt(0).Fields(37).Value) & "," & _
                                "IepidAxia5=" & CStr(RstRslt(0).Fields(38).Value) & "," & _
                                "Iorario='" & Replace(RstRslt(0).Fields(39).Value & "", "'", "''") & "'," & _
                                "Iores='" & Replace(RstRslt(0).Fields(40).Value & "", "'", "''") & "'," & _
                                "Ikad='" & Replace(RstRslt(0).Fields(41).Value & "", "'", "''") & "'," & _
                                "IkadEid='" & Replace(RstRslt(0).Fields(42).Value & "", "'", "''") & "'," & _
                                "IeidAsf='" & Replace(RstRslt(0).Fields(43).Value & "", "'", "''") & "'," & _
                                "IergMonth=" & CStr(RstRslt(0).Fields(44).Value) & "," & _
                                "Iepag='" & Replace(RstRslt(0).Fields(45).Value & "", "'", "''") & "'," & _
                                "Imka=" & CStr(RstRslt(0).Fields(46).Value) & "," & _
                                "Iklash=" & CStr(RstRslt(0).Fields(47).Value) & "," & _
                                "IapolTyp=" & CStr(RstRslt(0).Fields(48).Value) & "," & _
                                "Itsmede=" & CStr(RstRslt(0).Fields(49).Value) & "," & _
                                "KposUsed1=" & CStr(RstRslt(0).Fields(50).Value) & "," & _
                                "KposUsed2=" & CStr(RstRslt(0).Fields(51).Value) & "," & _
                                "Kposaxia11=" & CStr(RstRslt(0).Fields(52).Value) & "," & _
                                "Kposaxia12=" & CStr(RstRslt(0).Fields(53).Value) & "," & _
                                "Kposaxia13=" & CStr(RstRslt(0).Fields(54).Value) & "," & _
                                "Kposaxia14=" & CStr(RstRslt(0).Fields(55).Value) & "," & _
                                "Kposaxia15=" & CStr(RstRslt(0).Fields(56).Value) & "," & _
                                "Kposaxia16=" & CStr(RstRslt(0).Fields(57).Value) & "," & _
                                "Kposaxia17=" & CStr(RstRslt(0).Fields(58).Value) & "," & _
                                "Kposaxia18=" & CStr(RstRslt(0).Fields(59).Value) & "," & _
                                "Kposaxia19=" & CStr(RstRslt(0).Fields(60).Value) & "," & _
                                "Kposaxia110=" & CStr(RstRslt(0).Fields(61).Value) & "," & _
                                "Kposaxia111=" & CStr(RstRslt(0).Fields(62).Value) & "," & _
                                "Kposaxia112=" & CStr(RstRslt(0).Fields(63).Value) & "," & _
                                "Kposaxia21=" & CStr(RstRslt(0).Fields(64).Value) & "," & _
                                "Kposaxia22=" & CStr(RstRslt(0).Fields(65).Value) & "," & _
                                "Kposaxia23=" & CStr(RstRslt(0).Fields(66).Value) & "," & _
                                "Kposaxia24=" & CStr(RstRslt(0).Fields(67).Value) & "," & _
                                "Kposaxia25=" & CStr(RstRslt(0).Fields(68).Value) & "," & _
                                "Kposaxia26=" & CStr(RstRslt(0).Fields(69).Value) & "," & _
                                "Kposaxia27=" & CStr(RstRslt(0).Fields(70).Value) & "," & _
                                "Kposaxia28=" & CStr(RstRslt(0).Fields(71).Value) & "," & _
                                "Kposaxia29=" & CStr(RstRslt(0).Fields(72).Value) & "," & _
                                "Kposaxia210=" & CStr(RstRslt(0).Fields(73).Value) & "," & _
                                "Kposaxia211=" & CStr(RstRslt(0).Fields(74).Value) & "," & _
                                "Kposaxia212=" & CStr(RstRslt(0).Fields(75).Value) & "," & _
                                "KepidDays=" & CStr(RstRslt(0).Fields(76).Value) & "," & _
                                "Ifor=" & CStr(RstRslt(0).Fields(77).Value) & "," & _
                                "KhasEpid=" & CStr(RstRslt(0).Fields(78).Value) & "," & _
                                "KuseSymb=" & CStr(RstRslt(0).Fields(79).Value) & "," & _
                                "IeisfAll=" & CStr(RstRslt(0).Fields(80).Value) & "," & _
                                "IorMhn=" & CStr(RstRslt(0).Fields(81).Value) & "," & _
                                "IorEtos=" & CStr(RstRslt(0).Fields(82).Value) & "," & _
                                "Idaskal=" & CStr(RstRslt(0).Fields(83).Value) & "," & _
                                "KhmerCh=" & CStr(RstRslt(0).Fields(84).Value) & "," & _
                                "Iwrkarg=" & CStr(RstRslt(0).Fields(85).Value) & "," & _
                                "Ixart=" & CStr(RstRslt(0).Fields(86).Value) & "," & _
                                "I45=" & CStr(RstRslt(0).Fields(87).Value) & "," & _
                                "Exodo1=" & CStr(RstRslt(0).Fields(88).Value) & "," & _
                                "Exodo2=" & CStr(RstRslt(0).Fields(89).Value) & "," & _
                                "Exodo3=" & CStr(RstRslt(0).Fields(90).Value) & "," & _
                                "Exodo4=" & CStr(RstRslt(0).Fields(91).Value) & "," & _
                                "Exodo5=" & CStr(RstRslt(0).Fields(92).Value) & "," & _
                                "DaysYear01=" & CStr(RstRslt(0).Fields(93).Value) & "," & _
                                "DaysYear02=" & CStr(RstRslt(0).Fields(94).Value) & "," & _
                                "DaysYear03=" & CStr(RstRslt(0).Fields(95).Value) & "," & _
                                "DaysYear04=" & CStr(RstRslt(0).Fields(96).Value) & "," & _
                                "DaysYear05=" & CStr(RstRslt(0).Fields(97).Value) & "," & _
                                "DaysYear06=" & CStr(RstRslt(0).Fields(98).Value) & "," & _
                                "DaysYear07=" & CStr(RstRslt(0).Fields(99).Value) & "," & _
                                "DaysYear08=" & CStr(RstRslt(0).Fields(100).Value) & "," & _
                                "DaysYear09=" & CStr(RstRslt(0).Fields(101).Value) & "," & _
                                "DaysYear10=" & CStr(RstRslt(0).Fields(102).Value) & "," & _
                                "DaysYear11=" & CStr(RstRslt(0).Fields(103).Value) & "," & _
                                "DaysYear12=" & CStr(RstRslt(0).Fields(104).Value) & "," & _
                                "IadEidSk=" & CStr(RstRslt(0).Fields(105).Value) & " " & _
                                "Where Ccode='" & Replace(RstRslt(0).Fields(0).Value & "", "'", "''") & "' And " & _
                                "Ecode='" & Replace(RstRslt(0).Fields(1).Value & "", "'", "''") & "' And " & _
                                "Ietos=" & CStr(RstRslt(0).Fields(2).Value) & " And " & _
                                "Imonth=" & CStr(RstRslt(0).Fields(3).Value) & " And " & _
                                "Iapod=" & CStr(RstRslt(0).Fields(4).Value) & "",
                                Missing.Value, ADODB.CommandTypeEnum.adCmdText)


                ' Advances to the next KinsIst row. Because RstRslt(0) is a read-only keyset,
                ' moving the cursor changes nothing in the source table.
                RstRslt(0).MoveNext()
            Loop Until RstRslt(0).EOF
        End If
        ' Closed before the next table is opened on the same Recordset.
        RstRslt(0).Close()
        ' Second of the six steps. If an Execute in Kins or KinsIst raised, control left before
        ' reaching this line, so after a failure the bar shows only the tables that were
        ' completed.
        ProgBar.Value = ProgBar.Value + 1
        ' DoEvents also processes queued input such as clicks, so handlers on this form can run
        ' here while the copy is paused between tables.
        System.Windows.Forms.Application.DoEvents()

        ' Caption for the KinsHmer copy. It is set after KinsIst has been closed, so the label
        ' always names the table about to be read.
        Lbl(1).Text = "Μεταφορά ωραρίων κινήσεων..."
        Lbl(1).Refresh()

        ' KinsHmer rows are copied whole by a single Insert, with no follow-up Updates.
        RstRslt(0).Open("Select * From KinsHmer Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", Lbmodule.MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        ' KinsHmer is filtered on Ccode alone, so every employee and period stored for the company
        ' is copied, in whatever order the source returns them. Nothing here depends on that order
        ' because each row becomes its own Insert.
        If RstRslt(0).RecordCount > 0 Then
            ' Adds the KinsHmer count; continuing the example, 300 rows take Rowcnt from 160 to
            ' 460.
            Rowcnt = Rowcnt + RstRslt(0).RecordCount
            ' Starts at the first KinsHmer row; the single Insert below reads Fields(0) to
            ' Fields(10) from it straight away.
            RstRslt(0).MoveFirst()
            ' One statement per pass: the Insert names every column it fills, so KinsHmer needs no
            ' key-only Insert or follow-up Update. A quoted text field that is Null in the source,
            ' for example Xores3 at Fields(7), arrives in BackCon as '' rather than Null. A Null
            ' in Xetos, Xmonth, Xmo or XlstWeekHours makes CStr raise and stops the copy at this
            ' row.
            Do
                ' The column list and Values follow Fields(0) to Fields(10) in order. Fields 0, 1
                ' and 4–8 are quoted text; 2, 3, 9 and 10 are numeric.
                BackCon.Execute("Insert Into KinsHmer (Ccode,Ecode,Xetos,Xmonth,Xhmer,Xores1,Xores2,Xores3,Xores4,Xmo,XlstWeekHours) " & _
                                "Values (" & _
                                "'" & Replace(RstRslt(0).Fields(0).Value & "", "'", "''") & "'," & _
                                "'" & Replace(RstRslt(0).Fields(1).Value & "", "'", "''") & "'," & _
                                CStr(RstRslt(0).Fields(2).Value) & "," & _
                                CStr(RstRslt(0).Fields(3).Value) & ",'" & _
                                Replace(RstRslt(0).Fields(4).Value & "", "'", "''") & "','" & _
                                Replace(RstRslt(0).Fields(5).Value & "", "'", "''") & "','" & _
                                Replace(RstRslt(0).Fields(6).Value & "", "'", "''") & "','" & _
                                Replace(RstRslt(0).Fields(7).Value & "", "'", "''") & "','" & _
                                Replace(RstRslt(0).Fields(8).Value & "", "'", "''") & "'," & _
                                CStr(RstRslt(0).Fields(9).Value) & "," & _
                                CStr(RstRslt(0).Fields(10).Value) & ")",
                                Missing.Value, ADODB.CommandTypeEnum.adCmdText)
                ' Advances before the EOF test, as in the Kins loop.
                RstRslt(0).MoveNext()
            Loop Until RstRslt(0).EOF
        End If
        ' If an Execute in the KinsHmer loop raised, this Close is not reached, and RstRslt(0) is
        ' still open when the error leaves the routine; any later Open on it would then raise as
        ' well.
        RstRslt(0).Close()

        ' Third step; at this point the bar stands three places past the value it had when the
        ' routine was entered.
        ProgBar.Value = ProgBar.Value + 1
        ' Yields once KinsHmer is done so that the third step and the next caption can be painted.
        System.Windows.Forms.Application.DoEvents()

        Lbl(1).Text = "Μεταφορά αναδρομικών κινήσεων..."
        Lbl(1).Refresh()
        ' Same trimmed, apostrophe-doubled filter as the other tables: for Ccode.Text = " 01 " the
        ' query reads Where Ccode='01'. The Ccode that is written comes from Fields(0) of each
        ' matched source row, not from the text box, so BackCon receives the value exactly as the
        ' source stores it.
        RstRslt(0).Open("Select * From KinsAna Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", Lbmodule.MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        ' A keyset fixes its membership when it is opened, so rows added to KinsAna in the source
        ' after this Open are neither counted here nor copied below.
        If RstRslt(0).RecordCount > 0 Then
            ' Counts KinsAna rows read, not rows written: with 20 rows Rowcnt goes from 460 to 480
            ' even if the fifth Insert later fails.
            Rowcnt = Rowcnt + RstRslt(0).RecordCount
            RstRslt(0).MoveFirst()
            ' One full Insert per KinsAna row. Apart from Ccode and Ecode every value goes through
            ' CStr unquoted, so a Null anywhere in Fields(2) to Fields(54) raises before the
            ' statement is sent. That row and all the rows after it are then not written, while
            ' the Kins, KinsIst and KinsHmer rows already copied remain in BackCon.
            Do
                ' The 55 listed columns must stay in the same order as Fields(0) to Fields(54) in
                ' the source. Only the first two are quoted, so every other source column must be
                ' numeric and non-Null. A column added to the list needs its value added at the
                ' same position.
                BackCon.Execute("Insert Into KinsAna (Ccode,Ecode,Aetos,Amonth,Atype,Yapod,Yetos,Ymonth,Ymisthos,Yaxia01,Yaxia02," & _
                                "Yaxia03,Yaxia04,Yaxia05,Yaxia06,Yaxia07,Yaxia08,Yaxia09,Yaxia10,Yaxia11,Yaxia12,Yaxia3," & _
                                "YepidAxia1,YepidAxia2,YepidAxia3,YepidAxia4,YepidAxia5,YprosDoro,YergazAx1,YergazAx2,YergazAx3," & _
                                "YergazAx4,YergazAx5,YergazAx6,YergazAx7,YergazAx8,YergodAx1,YergodAx2,YergodAx3," & _
                                "YergodAx4,YergodAx5,YergodAx6,YergodAx7,YergodAx8,Yeee,Ysposo,Yfmy,YergazAx9,YergazAx10,YergazAx11,YergazAx12,YergodAx9," & _
                                "YergodAx10,YergodAx11,YergodAx12) " & _
                                "Values (" & _
                                "'" & Replace(RstRslt(0).Fields(0).Value & "", "'", "''") & "'," & _
                                "'" & Replace(RstRslt(0).Fields(1).Value & "", "'", "''") & "'," & _
                                 CStr(RstRslt(0).Fields(2).Value) & "," & _
                                 CStr(RstRslt(0).Fields(3).Value) & "," & _
                                 CStr(RstRslt(0).Fields(4).Value) & "," & _
                                 CStr(RstRslt(0).Fields(5).Value) & "," & _
                                 CStr(RstRslt(0).Fields(6).Value) & "," & _
                                 CStr(RstRslt(0).Fields(7).Value) & "," & _
                                 CStr(RstRslt(0).Fields(8).Value) & "," & _
                                 CStr(RstRslt(0).Fields(9).Value) & "," & _
                                 CStr(RstRslt(0).Fields(10).Value) & "," & _
                                 CStr(RstRslt(0).Fields(11).Value) & "," & _
                                 CStr(RstRslt(0).Fields(12).Value) & "," & _
                                 CStr(RstRslt(0).Fields(13).Value) & "," & _
                                 CStr(RstRslt(0).Fields(14).Value) & "," & _
                                 CStr(RstRslt(0).Fields(15).Value) & "," & _
                                 CStr(RstRslt(0).Fields(16).Value) & "," & _
                                 CStr(RstRslt(0).Fields(17).Value) & "," & _
                                 CStr(RstRslt(0).Fields(18).Value) & "," & _
                                 CStr(RstRslt(0).Fields(19).Value) & "," & _
                                 CStr(RstRslt(0).Fields(20).Value) & "," & _
                                 CStr(RstRslt(0).Fields(21).Value) & "," & _
                                 CStr(RstRslt(0).Fields(22).Value) & "," & _
                                 CStr(RstRslt(0).Fields(23).Value) & "," & _
                                 CStr(RstRslt(0).Fields(24).Value) & "," & _
                                 CStr(RstRslt(0).Fields(25).Value) & "," & _
                                 CStr(RstRslt(0).Fields(26).Value) & "," & _
                                 CStr(RstRslt(0).Fields(27).Value) & "," & _
                                 CStr(RstRslt(0).Fields(28).Value) & "," & _
                                 CStr(RstRslt(0).Fields(29).Value) & "," & _
                                 CStr(RstRslt(0).Fields(30).Value) & "," & _
                                 CStr(RstRslt(0).Fields(31).Value) & "," & _
                                 CStr(RstRslt(0).Fields(32).Value) & "," & _
                                 CStr(RstRslt(0).Fields(33).Value) & "," & _
                                 CStr(RstRslt(0).Fields(34).Value) & "," & _
                                 CStr(RstRslt(0).Fields(35).Value) & "," & _
                                 CStr(RstRslt(0).Fields(36).Value) & "," & _
                                 CStr(RstRslt(0).Fields(37).Value) & "," & _
                                 CStr(RstRslt(0).Fields(38).Value) & "," & _
                                 CStr(RstRslt(0).Fields(39).Value) & "," & _
                                 CStr(RstRslt(0).Fields(40).Value) & "," & _
                                 CStr(RstRslt(0).Fields(41).Value) & "," & _
                                 CStr(RstRslt(0).Fields(42).Value) & "," & _
                                 CStr(RstRslt(0).Fields(43).Value) & "," & _
                                 CStr(RstRslt(0).Fields(44).Value) & "," & _
                                 CStr(RstRslt(0).Fields(45).Value) & "," & _
                                 CStr(RstRslt(0).Fields(46).Value) & "," & _
                                 CStr(RstRslt(0).Fields(47).Value) & "," & _
                                 CStr(RstRslt(0).Fields(48).Value) & "," & _
                                 CStr(RstRslt(0).Fields(49).Value) & "," & _
                                 CStr(RstRslt(0).Fields(50).Value) & "," & _
                                 CStr(RstRslt(0).Fields(51).Value) & "," & _
                                 CStr(RstRslt(0).Fields(52).Value) & "," & _
                                 CStr(RstRslt(0).Fields(53).Value) & "," & _
                                 CStr(RstRslt(0).Fields(54).Value) & ")",
                                 Missing.Value, ADODB.CommandTypeEnum.adCmdText)
                ' Advances to the next KinsAna row; the Loop Until ends once the cursor passes the
                ' last one.
                RstRslt(0).MoveNext()
            Loop Until RstRslt(0).EOF
        End If
        ' Frees RstRslt(0) for the KinsApd Open below. The same Recordset object is reused for
        ' every table; only its open state changes between them.
        RstRslt(0).Close()

        ' Fourth step, taken whether KinsAna had rows or not.
        ProgBar.Value = ProgBar.Value + 1
        System.Windows.Forms.Application.DoEvents()

        Lbl(1).Text = "Μεταφορά στοιχείων Α.Π.Δ...."
        Lbl(1).Refresh()
        ' KinsApd is read with the same filter and cursor. Its 19 values are taken by ordinal, so
        ' Select * must return them in the same order as the Insert's column list.
        RstRslt(0).Open("Select * From KinsApd Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", Lbmodule.MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If RstRslt(0).RecordCount > 0 Then
            ' Adds the KinsApd count; 10 rows take Rowcnt from 480 to 490.
            Rowcnt = Rowcnt + RstRslt(0).RecordCount
            RstRslt(0).MoveFirst()
            ' One Insert per KinsApd row. Apaket at Fields(14), and Aapo and Aeos at Fields(16)
            ' and Fields(17), sit between numeric values. Their quotes therefore open and close
            ' inside the joining strings rather than at the start of a line, and moving a column
            ' in the list means moving those quote marks with it.
            Do
                ' Nineteen columns are taken from Fields(0) to Fields(18) in order. Fields 0, 1,
                ' 14, 16 and 17 are quoted text; the rest are numeric.
                BackCon.Execute("Insert Into KinsApd (Ccode,Ecode,Aetos,Amonth,AapodType,AapdType,Adays,Ahmer,Aapod,AergazAx,AergodAx,Aeee,Amee,Akyriak,Apaket,Aepik,Aapo,Aeos,Apos) " & _
                                "Values (" & _
                                "'" & Replace(RstRslt(0).Fields(0).Value & "", "'", "''") & "'," & _
                                "'" & Replace(RstRslt(0).Fields(1).Value & "", "'", "''") & "'," & _
                                CStr(RstRslt(0).Fields(2).Value) & "," & _
                                CStr(RstRslt(0).Fields(3).Value) & "," & _
                                CStr(RstRslt(0).Fields(4).Value) & "," & _
                                CStr(RstRslt(0).Fields(5).Value) & "," & _
                                CStr(RstRslt(0).Fields(6).Value) & "," & _
                                CStr(RstRslt(0).Fields(7).Value) & "," & _
                                CStr(RstRslt(0).Fields(8).Value) & "," & _
                                CStr(RstRslt(0).Fields(9).Value) & "," & _
                                CStr(RstRslt(0).Fields(10).Value) & "," & _
                                CStr(RstRslt(0).Fields(11).Value) & "," & _
                                CStr(RstRslt(0).Fields(12).Value) & "," & _
                                CStr(RstRslt(0).Fields(13).Value) & ",'" & _
                                Replace(RstRslt(0).Fields(14).Value & "", "'", "''") & "'," & _
                                CStr(RstRslt(0).Fields(15).Value) & ",'" & _
                                Replace(RstRslt(0).Fields(16).Value & "", "'", "''") & "','" & _
                                Replace(RstRslt(0).Fields(17).Value & "", "'", "''") & "'," & _
                                CStr(RstRslt(0).Fields(18).Value) & ")",
                                Missing.Value, ADODB.CommandTypeEnum.adCmdText)

                ' Advances to the next KinsApd row before the EOF test.
                RstRslt(0).MoveNext()
            Loop Until RstRslt(0).EOF
        End If
        ' If the KinsApd loop raised, this line is skipped, leaving RstRslt(0) open and ProgBar
        ' one step short of five.
        RstRslt(0).Close()

        ' Fifth step; only the KinsYper step remains.
        ProgBar.Value = ProgBar.Value + 1
        System.Windows.Forms.Application.DoEvents()

        Lbl(1).Text = "Μεταφορά στοιχείων υπερωριών..."
        Lbl(1).Refresh()
        ' The last of the six selections. A failure while copying KinsYper leaves the first five
        ' tables fully written in BackCon and this one partly written.
        RstRslt(0).Open("Select * From KinsYper Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", Lbmodule.MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If RstRslt(0).RecordCount > 0 Then
            ' Adds the KinsYper count; 5 rows take Rowcnt from 490 to 495, the routine's total in
            ' this example if nothing raises.
            Rowcnt = Rowcnt + RstRslt(0).RecordCount
            RstRslt(0).MoveFirst()
            ' One Insert per KinsYper row. Yapo, Yeos, Oapo, Oeos and Repo at Fields(6) to
            ' Fields(10) are quoted, so a Null in any of them is written as '' without error. A
            ' Null in Yetos, Ymonth, Yday or Ytype makes CStr raise and ends the copy at this row.
            Do
                ' Eleven columns are taken from Fields(0) to Fields(10) in order. Fields 0, 1 and
                ' 6–10 are quoted text; 2–5 are numeric.
                BackCon.Execute("Insert Into KinsYper (Ccode,Ecode,Yetos,Ymonth,Yday,Ytype,Yapo,Yeos,Oapo,Oeos,Repo) " & _
                                "Values (" & _
                                "'" & Replace(RstRslt(0).Fields(0).Value & "", "'", "''") & "'," & _
                                "'" & Replace(RstRslt(0).Fields(1).Value & "", "'", "''") & "'," & _
                                CStr(RstRslt(0).Fields(2).Value) & "," & _
                                CStr(RstRslt(0).Fields(3).Value) & "," & _
                                CStr(RstRslt(0).Fields(4).Value) & "," & _
                                CStr(RstRslt(0).Fields(5).Value) & ",'" & _
                Replace(RstRslt(0).Fields(6).Value & "", "'", "''") & "','" & _
                Replace(RstRslt(0).Fields(7).Value & "", "'", "''") & "','" & _
                Replace(RstRslt(0).Fields(8).Value & "", "'", "''") & "','" & _
                Replace(RstRslt(0).Fields(9).Value & "", "'", "''") & "','" & _
                Replace(RstRslt(0).Fields(10).Value & "", "'", "''") & "')",
                                Missing.Value, ADODB.CommandTypeEnum.adCmdText)
                ' Advances to the next KinsYper row; after the last one EOF ends the loop and the
                ' routine moves to its final Close.
                RstRslt(0).MoveNext()
            Loop Until RstRslt(0).EOF
        End If
        ' On a normal return RstRslt(0) is left closed, so the caller or another routine can open
        ' it again.
        RstRslt(0).Close()

        ' The last of this routine's six progress steps.
        ProgBar.Value = ProgBar.Value + 1
        ' Final yield. On a normal return ProgBar stands six places past its entry value, for
        ' example from 3 to 9, and Lbl(1) still shows the KinsYper caption until the caller
        ' changes it.
        System.Windows.Forms.Application.DoEvents()


    End Sub
#End Region


End Class
