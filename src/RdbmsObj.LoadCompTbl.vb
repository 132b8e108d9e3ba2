' Copies the contents of nine tables, in a fixed order, from the database behind LoadCon into the
' same-named tables behind MisCon: Company, CompRest, Argies, ProsFor, Ypo, Logs, Logs1, Orario
' and Epi. For each table the shared recordset LoadRslt is opened on the source, every row is
' turned into an Insert statement by string concatenation, and that statement is run on MisCon.
' Argies also gets a second Update statement per row. While copying, Lbl shows a running count and
' Progbar advances one step per row, with RowNo, LoadRslt, Lbl and Progbar shared across all nine
' table blocks.
Partial Public Class RdbmsObj
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every table runs the same sequence: reset RowNo, open LoadRslt, skip if empty, reset
    ''' Progbar, walk the rows, close. The column lists in each Insert are matched to
    ''' LoadRslt.Fields by ordinal position, because every source query is Select *. So the source
    ''' table's physical column order must match the listed destination columns one for one; adding,
    ''' dropping or reordering a column on either side shifts every later value into the wrong
    ''' column.
    ''' </summary>
    Private Sub LoadCompTbl()
        ' Rebuilt from scratch for each row, so no text from one row or table carries into the
        ' next statement.
        Dim strSQL As String
        ' RowNo only drives the progress label. It is reset before each table so the label counts
        ' rows of the current table, not a running total.
        RowNo = 0
        ' A keyset cursor is used because ADO reports a real RecordCount for it, whereas a
        ' forward-only cursor reports -1. The count is needed both to skip empty tables and to
        ' size Progbar. Read-only locking is enough because the source rows are never changed.
        LoadRslt.Open("Select * From Company", LoadCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        ' An empty source table is skipped entirely. No Insert runs, and Progbar and Lbl keep
        ' whatever the previous table left in them.
        If LoadRslt.RecordCount > 0 Then
            ' Value is zeroed before Maximum is set, so Value can never sit above a smaller new
            ' Maximum left over from the previous table.
            Progbar.Value = 0
            Progbar.Maximum = LoadRslt.RecordCount
            ' Positions the cursor on the first row so the loop below starts from the beginning of
            ' the set.
            LoadRslt.MoveFirst()
            ' The test sits at the bottom of the loop. That is safe only because RecordCount > 0
            ' guarantees at least one row before the first pass.
            Do
                ' There are 83 destination columns, fed from Fields(0) to Fields(82). Text columns
                ' go through SqlQuote and are wrapped in single quotes. Numeric ones are written
                ' bare with CStr: fields 12–16, 53–56, 60, 61, 63, 68, 69, 77 and 78. Field 81
                ' (Cadia20) is also written bare but without CStr. Field 2 (LastUpd) is quoted
                ' after CStr without SqlQuote. A column's quoting must match its type in the
                ' destination table, or the statement fails to parse or convert.
                strSQL = "Insert Into Company (Ccode,Cepon,LastUpd,CnomMorf,CeidComp,Codos,Cpolh,Ctk,Cedra,Cthlef,CafmTayf,Cdoy,Cxaroga,Cstrogg,CaytoDays,CypolYper,Coikodom,CypokIka,Carfak,Cpateras,CikaCode,CikaPass,Camt,Yepon,Yonoma,Ypateras,Yodos,Ypolh,Ytk,Ythlef,Yafm,Ytayf,Ydoy,Tepon,Todos,Tthlef,Tafm,Tmemo,Iepon,Iodos,Ithlef,Iafm,Imemo,Lepon,Lodos,Lthlef,Lafm,Lmemo,Ldoy,Lmhtroo,Ladeias,CtaxisCode,CtaxisPass,ClockEtos,ClockMon,Cactive,CuseKlash,CxOraria,CapoKeim,Clogo,ClogoWid,ClogoHei,ClogTrap,Cmon,Cmemo,Tkepek,CtsayCode,CtsayPass,CorMhn,CorEtos,Ctrap,Ckad,CkadEfor,CergOrg,Ikepek,Cfile,Ckrypt,Thour,Ihour,Cemail,Ctpte,Cadia20,CsynErg) " & _
                         "Values ('" & SqlQuote(LoadRslt.Fields(0).Value) & "','" & SqlQuote(LoadRslt.Fields(1).Value) & "','" & CStr(LoadRslt.Fields(2).Value) & "','" & SqlQuote(LoadRslt.Fields(3).Value) & "','" & SqlQuote(LoadRslt.Fields(4).Value) & "','" & SqlQuote(LoadRslt.Fields(5).Value) & "','" & SqlQuote(LoadRslt.Fields(6).Value) & "','" & SqlQuote(LoadRslt.Fields(7).Value) & "','" & SqlQuote(LoadRslt.Fields(8).Value) & "','" & SqlQuote(LoadRslt.Fields(9).Value) & "','" & SqlQuote(LoadRslt.Fields(10).Value) & "','" & SqlQuote(LoadRslt.Fields(11).Value) & "'," & CStr(LoadRslt.Fields(12).Value) & "," & CStr(LoadRslt.Fields(13).Value) & "," & CStr(LoadRslt.Fields(14).Value) & "," & CStr(LoadRslt.Fields(15).Value) & "," & CStr(LoadRslt.Fields(16).Value) & ",'" & SqlQuote(LoadRslt.Fields(17).Value) & "','" & SqlQuote(LoadRslt.Fields(18).Value) & "','" & SqlQuote(LoadRslt.Fields(19).Value) & "','" & SqlQuote(LoadRslt.Fields(20).Value) & "','" & SqlQuote(LoadRslt.Fields(21).Value) & "','" & SqlQuote(LoadRslt.Fields(22).Value) & "','" & SqlQuote(LoadRslt.Fields(23).Value) & "','" & SqlQuote(LoadRslt.Fields(24).Value) & "','" & SqlQuote(LoadRslt.Fields(25).Value) & "','" & SqlQuote(LoadRslt.Fields(26).Value) & "','" & SqlQuote(LoadRslt.Fields(27).Value) & "','" & SqlQuote(LoadRslt.Fields(28).Value) & "','" & SqlQuote(LoadRslt.Fields(29).Value) & "','" & SqlQuote(LoadRslt.Fields(30).Value) & "','" & SqlQuote(LoadRslt.Fields(31).Value) & "','" & SqlQuote(LoadRslt.Fields(32).Value) & "','" & SqlQuote(LoadRslt.Fields(33).Value) & "','" & SqlQuote(LoadRslt.Fields(34).Value) & "','" & SqlQuote(LoadRslt.Fields(35).Value) & "','" & SqlQuote(LoadRslt.Fields(36).Value) & "','" & SqlQuote(LoadRslt.Fields(37).Value) & "','" & SqlQuote(LoadRslt.Fields(38).Value) & "','" & SqlQuote(LoadRslt.Fields(39).Value) & "','" & SqlQuote(LoadRslt.Fields(40).Value) & "','" & SqlQuote(LoadRslt.Fields(41).Value) & "','" & SqlQuote(LoadRslt.Fields(42).Value) & "','" & SqlQuote(LoadRslt.Fields(43).Value) & "','" & SqlQuote(LoadRslt.Fields(44).Value) & "','" & SqlQuote(LoadRslt.Fields(45).Value) & "','" & SqlQuote(LoadRslt.Fields(46).Value) & "','" & SqlQuote(LoadRslt.Fields(47).Value) & "','" & SqlQuote(LoadRslt.Fields(48).Value) & "','" & SqlQuote(LoadRslt.Fields(49).Value) & "','" & SqlQuote(LoadRslt.Fields(50).Value) & "','" & SqlQuote(LoadRslt.Fields(51).Value) & "','" & SqlQuote(LoadRslt.Fields(52).Value) & "'," & CStr(LoadRslt.Fields(53).Value) & "," & CStr(LoadRslt.Fields(54).Value) & "," & CStr(LoadRslt.Fields(55).Value) & "," & CStr(LoadRslt.Fields(56).Value) & ",'" & SqlQuote(LoadRslt.Fields(57).Value) & "','" & SqlQuote(LoadRslt.Fields(58).Value) & "','" & SqlQuote(LoadRslt.Fields(59).Value) & "'," & CStr(LoadRslt.Fields(60).Value) & "," & CStr(LoadRslt.Fields(61).Value) & ",'" & SqlQuote(LoadRslt.Fields(62).Value) & "'," & CStr(LoadRslt.Fields(63).Value) & ",'" & SqlQuote(LoadRslt.Fields(64).Value) & "','" & SqlQuote(LoadRslt.Fields(65).Value) & "','" & SqlQuote(LoadRslt.Fields(66).Value) & "','" & SqlQuote(LoadRslt.Fields(67).Value) & "'," & CStr(LoadRslt.Fields(68).Value) & "," & CStr(LoadRslt.Fields(69).Value) & ",'" & SqlQuote(LoadRslt.Fields(70).Value) & "','" & SqlQuote(LoadRslt.Fields(71).Value) & "','" & SqlQuote(LoadRslt.Fields(72).Value) & "','" & SqlQuote(LoadRslt.Fields(73).Value) & "','" & SqlQuote(LoadRslt.Fields(74).Value) & "','" & SqlQuote(LoadRslt.Fields(75).Value) & "','" & SqlQuote(LoadRslt.Fields(76).Value) & "'," & CStr(LoadRslt.Fields(77).Value) & "," & CStr(LoadRslt.Fields(78).Value) & ",'" & SqlQuote(LoadRslt.Fields(79).Value) & "','" & SqlQuote(LoadRslt.Fields(80).Value) & "'," & LoadRslt.Fields(81).Value & ",'" & SqlQuote(LoadRslt.Fields(82).Value) & "')"
                ' Each row is its own Execute call. If one statement fails midway through a table,
                ' the rows already inserted stay in MisCon and the rest of the table and all later
                ' tables are not copied.
                MisCon.Execute(strSQL, , ADODB.CommandTypeEnum.adCmdText)
                ' The cursor moves before RowNo is incremented. After the last row, MoveNext sets
                ' EOF and the bottom test ends the loop.
                LoadRslt.MoveNext()
                ' After the third row RowNo is 3, so the counter shows rows finished, not the
                ' index of the row being worked on.
                RowNo = RowNo + 1
                ' With 10 rows in Company, the third pass shows the Greek caption followed by
                ' "3/10". RecordCount stays the total because the keyset does not change while it
                ' is walked.
                Lbl.Text = "Μεταφορά εταιρείων..." & RowNo & "/" & LoadRslt.RecordCount
                ' Refresh repaints the label at once. The loop never yields to the message pump,
                ' so without it the text would not visibly change until the whole copy ended.
                Lbl.Refresh()
                ' The loop runs exactly RecordCount times, so Value ends equal to Maximum and
                ' never passes it.
                Progbar.Value = Progbar.Value + 1
            Loop While Not LoadRslt.EOF
        End If
        ' LoadRslt must be closed before it is reopened on the next table, because ADO refuses to
        ' Open a recordset that is already open.
        LoadRslt.Close()

        RowNo = 0
        ' CompRest is copied after Company. Both tables carry Ccode as their first column.
        LoadRslt.Open("Select * From CompRest", LoadCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            Progbar.Value = 0
            Progbar.Maximum = LoadRslt.RecordCount
            LoadRslt.MoveFirst()
            Do
                ' There are 18 columns from Fields(0) to Fields(17). Fields 5 and 8 to 11 are
                ' written unquoted and without CStr, relying on implicit string conversion of the
                ' field value; all others are quoted through SqlQuote.
                strSQL = "Insert Into CompRest (Ccode,SepeUser,SepePass,PtaxisCode,PtaxisPass,CdoroCalc,TrapPelCod,TrapKxp,TrapAa1,TrapAa2,TrapAa3,TrapAa4,Cid,ClogTrap,Camka,CsynApo,CsynEos,Ctpte1) " & _
                         "Values ('" & SqlQuote(LoadRslt.Fields(0).Value) & "','" & SqlQuote(LoadRslt.Fields(1).Value) & "','" & SqlQuote(LoadRslt.Fields(2).Value) & "','" & SqlQuote(LoadRslt.Fields(3).Value) & "','" & SqlQuote(LoadRslt.Fields(4).Value) & "'," & LoadRslt.Fields(5).Value & ",'" & SqlQuote(LoadRslt.Fields(6).Value) & "','" & SqlQuote(LoadRslt.Fields(7).Value) & "'," & LoadRslt.Fields(8).Value & "," & LoadRslt.Fields(9).Value & "," & LoadRslt.Fields(10).Value & "," & LoadRslt.Fields(11).Value & ",'" & SqlQuote(LoadRslt.Fields(12).Value) & "','" & SqlQuote(LoadRslt.Fields(13).Value) & "','" & SqlQuote(LoadRslt.Fields(14).Value) & "','" & SqlQuote(LoadRslt.Fields(15).Value) & "','" & SqlQuote(LoadRslt.Fields(16).Value) & "','" & SqlQuote(LoadRslt.Fields(17).Value) & "')"
                MisCon.Execute(strSQL, , ADODB.CommandTypeEnum.adCmdText)
                LoadRslt.MoveNext()
                RowNo = RowNo + 1
                Lbl.Text = "Μεταφορά λοιπών στοιχείων εταιρείων..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                Progbar.Value = Progbar.Value + 1
            Loop While Not LoadRslt.EOF
        End If
        LoadRslt.Close()

        RowNo = 0
        ' The Argies source rows are wider than one Insert covers, so each row is written in two
        ' statements below.
        LoadRslt.Open("Select * From Argies", LoadCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            Progbar.Value = 0
            Progbar.Maximum = LoadRslt.RecordCount
            LoadRslt.MoveFirst()
            Do
                ' The Insert carries the first 75 columns: Ccode, Cetos, Cargies, then three
                ' groups of 24 numeric columns. Each group is six sets of the Am, Fo, Xa and Og
                ' suffixes, numbered 1 to 6. Only fields 0 and 2 are quoted text; all others are
                ' numeric and written bare with CStr.
                strSQL = "Insert Into Argies (Ccode,Cetos,Cargies,PelAm1,PelFo1,PelXa1,PelOg1,PelAm2,PelFo2,PelXa2,PelOg2,PelAm3,PelFo3,PelXa3,PelOg3,PelAm4,PelFo4,PelXa4,PelOg4,PelAm5,PelFo5,PelXa5,PelOg5,PelAm6,PelFo6,PelXa6,PelOg6,PtrAm1,PtrFo1,PtrXa1,PtrOg1,PtrAm2,PtrFo2,PtrXa2,PtrOg2,PtrAm3,PtrFo3,PtrXa3,PtrOg3,PtrAm4,PtrFo4,PtrXa4,PtrOg4,PtrAm5,PtrFo5,PtrXa5,PtrOg5,PtrAm6,PtrFo6,PtrXa6,PtrOg6,PemAm1,PemFo1,PemXa1,PemOg1,PemAm2,PemFo2,PemXa2,PemOg2,PemAm3,PemFo3,PemXa3,PemOg3,PemAm4,PemFo4,PemXa4,PemOg4,PemAm5,PemFo5,PemXa5,PemOg5,PemAm6,PemFo6,PemXa6,PemOg6) " & _
                         "Values ('" & SqlQuote(LoadRslt.Fields(0).Value) & "'," & CStr(LoadRslt.Fields(1).Value) & ",'" & SqlQuote(LoadRslt.Fields(2).Value) & "'," & CStr(LoadRslt.Fields(3).Value) & "," & CStr(LoadRslt.Fields(4).Value) & "," & CStr(LoadRslt.Fields(5).Value) & "," & CStr(LoadRslt.Fields(6).Value) & "," & CStr(LoadRslt.Fields(7).Value) & "," & CStr(LoadRslt.Fields(8).Value) & "," & CStr(LoadRslt.Fields(9).Value) & "," & CStr(LoadRslt.Fields(10).Value) & "," & CStr(LoadRslt.Fields(11).Value) & "," & CStr(LoadRslt.Fields(12).Value) & "," & CStr(LoadRslt.Fields(13).Value) & "," & CStr(LoadRslt.Fields(14).Value) & "," & CStr(LoadRslt.Fields(15).Value) & "," & CStr(LoadRslt.Fields(16).Value) & "," & CStr(LoadRslt.Fields(17).Value) & "," & CStr(LoadRslt.Fields(18).Value) & "," & CStr(LoadRslt.Fields(19).Value) & "," & CStr(LoadRslt.Fields(20).Value) & "," & CStr(LoadRslt.Fields(21).Value) & "," & CStr(LoadRslt.Fields(22).Value) & "," & CStr(LoadRslt.Fields(23).Value) & "," & CStr(LoadRslt.Fields(24).Value) & "," & CStr(LoadRslt.Fields(25).Value) & "," & CStr(LoadRslt.Fields(26).Value) & "," & CStr(LoadRslt.Fields(27).Value) & "," & CStr(LoadRslt.Fields(28).Value) & "," & CStr(LoadRslt.Fields(29).Value) & "," & CStr(LoadRslt.Fields(30).Value) & "," & CStr(LoadRslt.Fields(31).Value) & "," & CStr(LoadRslt.Fields(32).Value) & "," & CStr(LoadRslt.Fields(33).Value) & "," & CStr(LoadRslt.Fields(34).Value) & "," & CStr(LoadRslt.Fields(35).Value) & "," & CStr(LoadRslt.Fields(36).Value) & "," & CStr(LoadRslt.Fields(37).Value) & "," & CStr(LoadRslt.Fields(38).Value) & "," & CStr(LoadRslt.Fields(39).Value) & "," & CStr(LoadRslt.Fields(40).Value) & "," & CStr(LoadRslt.Fields(41).Value) & "," & CStr(LoadRslt.Fields(42).Value) & "," & CStr(LoadRslt.Fields(43).Value) & "," & CStr(LoadRslt.Fields(44).Value) & "," & CStr(LoadRslt.Fields(45).Value) & "," & CStr(LoadRslt.Fields(46).Value) & "," & CStr(LoadRslt.Fields(47).Value) & "," & CStr(LoadRslt.Fields(48).Value) & "," & CStr(LoadRslt.Fields(49).Value) & "," & CStr(LoadRslt.Fields(50).Value) & "," & CStr(LoadRslt.Fields(51).Value) & "," & CStr(LoadRslt.Fields(52).Value) & "," & CStr(LoadRslt.Fields(53).Value) & "," & CStr(LoadRslt.Fields(54).Value) & "," & CStr(LoadRslt.Fields(55).Value) & "," & CStr(LoadRslt.Fields(56).Value) & "," & CStr(LoadRslt.Fields(57).Value) & "," & CStr(LoadRslt.Fields(58).Value) & "," & CStr(LoadRslt.Fields(59).Value) & "," & CStr(LoadRslt.Fields(60).Value) & "," & CStr(LoadRslt.Fields(61).Value) & "," & CStr(LoadRslt.Fields(62).Value) & "," & CStr(LoadRslt.Fields(63).Value) & "," & CStr(LoadRslt.Fields(64).Value) & "," & CStr(LoadRslt.Fields(65).Value) & "," & CStr(LoadRslt.Fields(66).Value) & "," & CStr(LoadRslt.Fields(67).Value) & "," & CStr(LoadRslt.Fields(68).Value) & "," & CStr(LoadRslt.Fields(69).Value) & "," & CStr(LoadRslt.Fields(70).Value) & "," & CStr(LoadRslt.Fields(71).Value) & "," & CStr(LoadRslt.Fields(72).Value) & "," & CStr(LoadRslt.Fields(73).Value) & "," & CStr(LoadRslt.Fields(74).Value) & ")"
                MisCon.Execute(strSQL, , ADODB.CommandTypeEnum.adCmdText)

                ' The remaining 36 values are set on the row just inserted: six sets of five Pyp
                ' columns from Fields(75) to Fields(104), then six PypEisfAll columns from
                ' Fields(105) to Fields(110). The row is found by Ccode and Cetos (fields 0 and
                ' 1). This must run after the Insert, or it matches no row. If two source rows
                ' share Ccode and Cetos, each Update also overwrites the other's Pyp values.
                strSQL = "Update Argies Set PypAm1=" & CStr(LoadRslt.Fields(75).Value) & ",PypFo1=" & CStr(LoadRslt.Fields(76).Value) & ",PypXa1=" & CStr(LoadRslt.Fields(77).Value) & ",PypOg1=" & CStr(LoadRslt.Fields(78).Value) & ",PypOgF1=" & CStr(LoadRslt.Fields(79).Value) & ",PypAm2=" & CStr(LoadRslt.Fields(80).Value) & ",PypFo2=" & CStr(LoadRslt.Fields(81).Value) & ",PypXa2=" & CStr(LoadRslt.Fields(82).Value) & ",PypOg2=" & CStr(LoadRslt.Fields(83).Value) & ",PypOgF2=" & CStr(LoadRslt.Fields(84).Value) & ",PypAm3=" & CStr(LoadRslt.Fields(85).Value) & ",PypFo3=" & CStr(LoadRslt.Fields(86).Value) & ",PypXa3=" & CStr(LoadRslt.Fields(87).Value) & ",PypOg3=" & CStr(LoadRslt.Fields(88).Value) & ",PypOgF3=" & CStr(LoadRslt.Fields(89).Value) & ",PypAm4=" & CStr(LoadRslt.Fields(90).Value) & ",PypFo4=" & CStr(LoadRslt.Fields(91).Value) & ",PypXa4=" & CStr(LoadRslt.Fields(92).Value) & ",PypOg4=" & CStr(LoadRslt.Fields(93).Value) & ",PypOgF4=" & CStr(LoadRslt.Fields(94).Value) & ",PypAm5=" & CStr(LoadRslt.Fields(95).Value) & ",PypFo5=" & CStr(LoadRslt.Fields(96).Value) & ",PypXa5=" & CStr(LoadRslt.Fields(97).Value) & ",PypOg5=" & CStr(LoadRslt.Fields(98).Value) & ",PypOgF5=" & CStr(LoadRslt.Fields(99).Value) & ",PypAm6=" & CStr(LoadRslt.Fields(100).Value) & ",PypFo6=" & CStr(LoadRslt.Fields(101).Value) & ",PypXa6=" & CStr(LoadRslt.Fields(102).Value) & ",PypOg6=" & CStr(LoadRslt.Fields(103).Value) & ",PypOgF6=" & CStr(LoadRslt.Fields(104).Value) & ",PypEisfAll1=" & CStr(LoadRslt.Fields(105).Value) & ",PypEisfAll2=" & CStr(LoadRslt.Fields(106).Value) & ",PypEisfAll3=" & CStr(LoadRslt.Fields(107).Value) & ",PypEisfAll4=" & CStr(LoadRslt.Fields(108).Value) & ",PypEisfAll5=" & CStr(LoadRslt.Fields(109).Value) & ",PypEisfAll6=" & CStr(LoadRslt.Fields(110).Value) & " Where Ccode='" & SqlQuote(LoadRslt.Fields(0).Value) & "' And Cetos=" & CStr(LoadRslt.Fields(1).Value)
                ' Runs as a separate Execute. A failure here leaves the row inserted with its Pyp
                ' columns unset.
                MisCon.Execute(strSQL, , ADODB.CommandTypeEnum.adCmdText)

                LoadRslt.MoveNext()
                RowNo = RowNo + 1
                Lbl.Text = "Μεταφορά αργιών..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                Progbar.Value = Progbar.Value + 1
            Loop While Not LoadRslt.EOF
        End If
        LoadRslt.Close()

        RowNo = 0
        ' ProsFor follows the same copy pattern as the tables above.
        LoadRslt.Open("Select * From ProsFor", LoadCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            Progbar.Value = 0
            Progbar.Maximum = LoadRslt.RecordCount
            LoadRslt.MoveFirst()
            Do
                ' There are five columns. Cetos and Ctype (fields 1 and 2) are numeric and written
                ' bare; Ccode, Ddats and Darth are quoted text.
                strSQL = "Insert Into ProsFor (Ccode,Cetos,Ctype,Ddats,Darth) " & _
                         "Values ('" & SqlQuote(LoadRslt.Fields(0).Value) & "'," & CStr(LoadRslt.Fields(1).Value) & "," & CStr(LoadRslt.Fields(2).Value) & ",'" & SqlQuote(LoadRslt.Fields(3).Value) & "','" & SqlQuote(LoadRslt.Fields(4).Value) & "')"
                MisCon.Execute(strSQL, , ADODB.CommandTypeEnum.adCmdText)
                LoadRslt.MoveNext()
                RowNo = RowNo + 1
                Lbl.Text = "Μεταφορά προσωρινών..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                Progbar.Value = Progbar.Value + 1
            Loop While Not LoadRslt.EOF
        End If
        LoadRslt.Close()

        RowNo = 0
        ' Ypo follows the same copy pattern as the tables above.
        LoadRslt.Open("Select * From Ypo", LoadCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            Progbar.Value = 0
            Progbar.Maximum = LoadRslt.RecordCount
            LoadRslt.MoveFirst()
            Do
                ' There are 38 columns from Fields(0) to Fields(37). Fields 7, 21, 30, 31 and 37
                ' are written bare with CStr; every other field is quoted through SqlQuote.
                strSQL = "Insert Into Ypo (Ccode,Ycode,Yaddr,Ycity,Ytk,Ythl,Yika,Ymain,Ypar,Ylog,Tepon,Todos,Tthlef,Tafm,Tmemo,Iepon,Iodos,Ithlef,Iafm,Imemo,YkadEfor,Yenerg,Tkepek,Ikepek,OaedCode,SepeCode,PerCode,KalCode,DimCode,KoinCode,Thour,Ihour,YprotPin,YdatPin,Ykad,Tlhxh,Ilhxh,YweekAp) " & _
                         "Values ('" & SqlQuote(LoadRslt.Fields(0).Value) & "','" & SqlQuote(LoadRslt.Fields(1).Value) & "','" & SqlQuote(LoadRslt.Fields(2).Value) & "','" & SqlQuote(LoadRslt.Fields(3).Value) & "','" & SqlQuote(LoadRslt.Fields(4).Value) & "','" & SqlQuote(LoadRslt.Fields(5).Value) & "','" & SqlQuote(LoadRslt.Fields(6).Value) & "'," & CStr(LoadRslt.Fields(7).Value) & ",'" & SqlQuote(LoadRslt.Fields(8).Value) & "','" & SqlQuote(LoadRslt.Fields(9).Value) & "','" & SqlQuote(LoadRslt.Fields(10).Value) & "','" & SqlQuote(LoadRslt.Fields(11).Value) & "','" & SqlQuote(LoadRslt.Fields(12).Value) & "','" & SqlQuote(LoadRslt.Fields(13).Value) & "','" & SqlQuote(LoadRslt.Fields(14).Value) & "','" & SqlQuote(LoadRslt.Fields(15).Value) & "','" & SqlQuote(LoadRslt.Fields(16).Value) & "','" & SqlQuote(LoadRslt.Fields(17).Value) & "','" & SqlQuote(LoadRslt.Fields(18).Value) & "','" & SqlQuote(LoadRslt.Fields(19).Value) & "','" & SqlQuote(LoadRslt.Fields(20).Value) & "'," & CStr(LoadRslt.Fields(21).Value) & ",'" & SqlQuote(LoadRslt.Fields(22).Value) & "','" & SqlQuote(LoadRslt.Fields(23).Value) & "','" & SqlQuote(LoadRslt.Fields(24).Value) & "','" & SqlQuote(LoadRslt.Fields(25).Value) & "','" & SqlQuote(LoadRslt.Fields(26).Value) & "','" & SqlQuote(LoadRslt.Fields(27).Value) & "','" & SqlQuote(LoadRslt.Fields(28).Value) & "','" & SqlQuote(LoadRslt.Fields(29).Value) & "'," & CStr(LoadRslt.Fields(30).Value) & "," & CStr(LoadRslt.Fields(31).Value) & ",'" & SqlQuote(LoadRslt.Fields(32).Value) & "','" & SqlQuote(LoadRslt.Fields(33).Value) & "','" & SqlQuote(LoadRslt.Fields(34).Value) & "','" & SqlQuote(LoadRslt.Fields(35).Value) & "','" & SqlQuote(LoadRslt.Fields(36).Value) & "'," & CStr(LoadRslt.Fields(37).Value) & ")"
                MisCon.Execute(strSQL, , ADODB.CommandTypeEnum.adCmdText)
                LoadRslt.MoveNext()
                RowNo = RowNo + 1
                Lbl.Text = "Μεταφορά υποκαταστημάτων..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                Progbar.Value = Progbar.Value + 1
            Loop While Not LoadRslt.EOF
        End If
        LoadRslt.Close()

        RowNo = 0
        ' Logs follows the same copy pattern as the tables above.
        LoadRslt.Open("Select * From Logs", LoadCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            Progbar.Value = 0
            Progbar.Maximum = LoadRslt.RecordCount
            LoadRslt.MoveFirst()
            Do
                ' All 17 columns, Fields(0) to Fields(16), are written as quoted text through
                ' SqlQuote, so no numeric conversion happens for this table.
                strSQL = "Insert Into Logs (Ccode,LtamCod,LtamLogs1,LtamLogs2,LcostCod,LcostLogs,LepagCod,LepagLogs1,LepagLogs2,LempLogs,LtritLogs,LhmLogs1,LhmLogs2,LypaLogs1,Lypalogs2,LtamLogs3,LtamLogs4) " & _
                         "Values ('" & SqlQuote(LoadRslt.Fields(0).Value) & "','" & SqlQuote(LoadRslt.Fields(1).Value) & "','" & SqlQuote(LoadRslt.Fields(2).Value) & "','" & SqlQuote(LoadRslt.Fields(3).Value) & "','" & SqlQuote(LoadRslt.Fields(4).Value) & "','" & SqlQuote(LoadRslt.Fields(5).Value) & "','" & SqlQuote(LoadRslt.Fields(6).Value) & "','" & SqlQuote(LoadRslt.Fields(7).Value) & "','" & SqlQuote(LoadRslt.Fields(8).Value) & "','" & SqlQuote(LoadRslt.Fields(9).Value) & "','" & SqlQuote(LoadRslt.Fields(10).Value) & "','" & SqlQuote(LoadRslt.Fields(11).Value) & "','" & SqlQuote(LoadRslt.Fields(12).Value) & "','" & SqlQuote(LoadRslt.Fields(13).Value) & "','" & SqlQuote(LoadRslt.Fields(14).Value) & "','" & SqlQuote(LoadRslt.Fields(15).Value) & "','" & SqlQuote(LoadRslt.Fields(16).Value) & "')"
                MisCon.Execute(strSQL, , ADODB.CommandTypeEnum.adCmdText)
                LoadRslt.MoveNext()
                RowNo = RowNo + 1
                Lbl.Text = "Μεταφορά λογαριασμών..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                Progbar.Value = Progbar.Value + 1
            Loop While Not LoadRslt.EOF
        End If
        LoadRslt.Close()

        RowNo = 0
        ' Logs1 follows the same copy pattern as the tables above.
        LoadRslt.Open("Select * From Logs1", LoadCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            Progbar.Value = 0
            Progbar.Maximum = LoadRslt.RecordCount
            LoadRslt.MoveFirst()
            Do
                ' There are two text columns, Ccode and Lexodo, both quoted through SqlQuote.
                strSQL = "Insert Into Logs1 (Ccode,Lexodo) " & _
                         "Values ('" & SqlQuote(LoadRslt.Fields(0).Value) & "','" & SqlQuote(LoadRslt.Fields(1).Value) & "')"
                MisCon.Execute(strSQL, , ADODB.CommandTypeEnum.adCmdText)
                LoadRslt.MoveNext()
                RowNo = RowNo + 1
                ' Uses the same caption as Logs, so the two tables are told apart only by the
                ' counter restarting at 1.
                Lbl.Text = "Μεταφορά λογαριασμών..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                Progbar.Value = Progbar.Value + 1
            Loop While Not LoadRslt.EOF
        End If
        LoadRslt.Close()

        RowNo = 0
        ' Orario's first column is Ocode rather than Ccode, and its rows are copied in full.
        LoadRslt.Open("Select * From Orario", LoadCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            Progbar.Value = 0
            Progbar.Maximum = LoadRslt.RecordCount
            LoadRslt.MoveFirst()
            Do
                ' There are seven columns. The first six are quoted text; OdialIncl (field 6) is
                ' written bare with CStr.
                strSQL = "Insert Into Orario (Ocode,Oper,Oparat,Odial,Oores,OdialOres,OdialIncl) " & _
                         "Values ('" & SqlQuote(LoadRslt.Fields(0).Value) & "','" & SqlQuote(LoadRslt.Fields(1).Value) & "','" & SqlQuote(LoadRslt.Fields(2).Value) & "','" & SqlQuote(LoadRslt.Fields(3).Value) & "','" & SqlQuote(LoadRslt.Fields(4).Value) & "','" & SqlQuote(LoadRslt.Fields(5).Value) & "'," & CStr(LoadRslt.Fields(6).Value) & ")"
                MisCon.Execute(strSQL, , ADODB.CommandTypeEnum.adCmdText)
                LoadRslt.MoveNext()
                RowNo = RowNo + 1
                Lbl.Text = "Μεταφορά ωραρίων..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                Progbar.Value = Progbar.Value + 1
            Loop While Not LoadRslt.EOF
        End If
        LoadRslt.Close()

        RowNo = 0
        ' Epi is the last table copied. Its key column is Epcode, and all its rows are copied.
        LoadRslt.Open("Select * From Epi", LoadCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            Progbar.Value = 0
            Progbar.Maximum = LoadRslt.RecordCount
            LoadRslt.MoveFirst()
            Do
                ' There are 20 columns. Fields 0–2, 9, 10, 17 and 18 are quoted text. Fields 3–8,
                ' 11–16 and 19 are numeric and written bare with CStr.
                strSQL = "Insert Into Epi (Epcode,Epper,Epnomos,Epasf,Epfmy,Eptakt,Epefap,Epyper,Eptype,Epvar,Epepi,Epposo,Eppos,EpEidos,EpAll,EpMax,EpBeb,EpKae,EpCod,EpThl) " & _
                         "Values ('" & SqlQuote(LoadRslt.Fields(0).Value) & "','" & SqlQuote(LoadRslt.Fields(1).Value) & "','" & SqlQuote(LoadRslt.Fields(2).Value) & "'," & CStr(LoadRslt.Fields(3).Value) & "," & CStr(LoadRslt.Fields(4).Value) & "," & CStr(LoadRslt.Fields(5).Value) & "," & CStr(LoadRslt.Fields(6).Value) & "," & CStr(LoadRslt.Fields(7).Value) & "," & CStr(LoadRslt.Fields(8).Value) & ",'" & SqlQuote(LoadRslt.Fields(9).Value) & "','" & SqlQuote(LoadRslt.Fields(10).Value) & "'," & CStr(LoadRslt.Fields(11).Value) & "," & CStr(LoadRslt.Fields(12).Value) & "," & CStr(LoadRslt.Fields(13).Value) & "," & CStr(LoadRslt.Fields(14).Value) & "," & CStr(LoadRslt.Fields(15).Value) & "," & CStr(LoadRslt.Fields(16).Value) & ",'" & SqlQuote(LoadRslt.Fields(17).Value) & "','" & SqlQuote(LoadRslt.Fields(18).Value) & "'," & CStr(LoadRslt.Fields(19).Value) & ")"
                MisCon.Execute(strSQL, , ADODB.CommandTypeEnum.adCmdText)
                LoadRslt.MoveNext()
                RowNo = RowNo + 1
                Lbl.Text = "Μεταφορά επιδομάτων..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                Progbar.Value = Progbar.Value + 1
            Loop While Not LoadRslt.EOF
        End If
        ' This closes the last table. LoadRslt is left closed, so a later caller can open it again
        ' on another source query.
        LoadRslt.Close()

    End Sub

End Class
