' Copies a fixed set of tables from the MisCon connection into the database behind a
' caller-supplied connection, one table at a time. It reads each source table through the shared
' recordset RstRslt(0) and replays every row as a literal SQL Insert built by string
' concatenation. SqlQuote escapes each text value before it goes into those statements. The
' reference tables are copied whole. The company tables are limited to the company code typed in
' Ccode. A progress bar and a status label advance between tables, and a ByRef counter returns the
' total number of source rows read.
Partial Public Class BackRestCmp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' BackCon is the destination and MisCon is the source. The method expects both to be open,
    ''' RstRslt(0) to be closed on entry, and every destination table to exist with the columns
    ''' named in its Insert. Rowcnt is overwritten rather than added to, so its value on entry is
    ''' ignored. There is no error handling here: an exception from Open or Execute passes straight
    ''' to the caller. When that happens, the earlier inserts stay in BackCon, RstRslt(0) stays
    ''' open, and Rowcnt already includes the failing table's count.
    ''' </summary>
    Private Sub BackCmp1(ByVal BackCon As ADODB.Connection, ByRef Rowcnt As Integer)
        ' The bar is reset to 0 with a range of 0 to 30. Each table block below adds one step,
        ' nine in all, so the bar stands at 9 of 30 when this method returns.
        ProgBar.Minimum = 0
        ProgBar.Value = 0
        ProgBar.Maximum = 30
        ' Rowcnt sums the RecordCount of every source recordset. For example, 4 Codes rows plus 12
        ' Epi rows and nothing else gives 16. It counts rows read from MisCon, not rows confirmed
        ' as inserted.
        Rowcnt = 0
        Lbl(1).Text = "Μεταφορά πινάκων..."
        ' Refresh repaints the label at once, because the copy loops run on the UI thread and a
        ' normal invalidate would not be painted until they finish.
        Lbl(1).Refresh()
        ' A keyset cursor
        ' reports a real RecordCount, which the count and the empty check below rely on; a
        ' forward-only cursor would report -1.
        RstRslt(0).Open("Select * From Codes", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        ' The loop below tests EOF only after its body has run. Without this check, an empty table
        ' would still run one Insert and a MoveFirst with no current row.
        If RstRslt(0).RecordCount > 0 Then
            ' The count is added before the first insert, so a failure part way through a table
            ' still reports that table's full row count.
            Rowcnt = Rowcnt + RstRslt(0).RecordCount
            RstRslt(0).MoveFirst()
            Do
                ' Fields are taken by position from Select *, so the column list here must match
                ' the source table's column order one for one. Reordering or inserting a column in
                ' the source table shifts every later value. Text values go through SqlQuote and
                ' sit inside quotes, while numeric and flag values are written bare with CStr. The
                ' last argument, adCmdText, tells Execute that the command is SQL text.
                BackCon.Execute("Insert Into Codes (Ccode,Cline) Values ('" & SqlQuote(RstRslt(0).Fields(0).Value) & "','" & SqlQuote(RstRslt(0).Fields(1).Value) & "')", , ADODB.CommandTypeEnum.adCmdText)
                ' MoveNext past the last row sets EOF, which ends the post-tested loop. Each
                ' source row therefore produces exactly one Insert.
                RstRslt(0).MoveNext()
            Loop Until RstRslt(0).EOF
        End If
        ' Every block shares RstRslt(0), and an ADO recordset cannot be opened again while it is
        ' open. Each Close must come before the next Open.
        RstRslt(0).Close()

        ' DoEvents lets the form process pending messages, so the bar paints between tables. It
        ' also means other UI events of this form can run while the copy is under way.
        ProgBar.Value = ProgBar.Value + 1 : System.Windows.Forms.Application.DoEvents()
        Lbl(1).Text = "Μεταφορά επιδομάτων..."
        Lbl(1).Refresh()
        ' Epi is copied in full. There is no filter on the selected company, unlike the Company
        ' block further down.
        RstRslt(0).Open("Select * From Epi", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RstRslt(0).RecordCount > 0 Then
            Rowcnt = Rowcnt + RstRslt(0).RecordCount
            RstRslt(0).MoveFirst()
            Do
                ' Twenty columns are written. Positions 0–2, 9, 10, 17 and 18 are quoted text; all
                ' other positions are written bare with CStr. For example, an Epcode of O'K
                ' becomes 'O''K' in the statement.
                BackCon.Execute("Insert Into Epi (Epcode,Epper,Epnomos,Epasf,Epfmy,Eptakt,Epefap,Epyper,Eptype,Epvar,Epepi,Epposo,Eppos,EpEidos,EpAll,EpMax,EpBeb,EpKae,EpCod,EpThl) Values ('" & SqlQuote(RstRslt(0).Fields(0).Value) & "','" & SqlQuote(RstRslt(0).Fields(1).Value) & "','" & SqlQuote(RstRslt(0).Fields(2).Value) & "'," & CStr(RstRslt(0).Fields(3).Value) & "," & CStr(RstRslt(0).Fields(4).Value) & "," & CStr(RstRslt(0).Fields(5).Value) & "," & CStr(RstRslt(0).Fields(6).Value) & "," & CStr(RstRslt(0).Fields(7).Value) & "," & CStr(RstRslt(0).Fields(8).Value) & ",'" & SqlQuote(RstRslt(0).Fields(9).Value) & "','" & SqlQuote(RstRslt(0).Fields(10).Value) & "'," & CStr(RstRslt(0).Fields(11).Value) & "," & CStr(RstRslt(0).Fields(12).Value) & "," & CStr(RstRslt(0).Fields(13).Value) & "," & CStr(RstRslt(0).Fields(14).Value) & "," & CStr(RstRslt(0).Fields(15).Value) & "," & CStr(RstRslt(0).Fields(16).Value) & ",'" & SqlQuote(RstRslt(0).Fields(17).Value) & "','" & SqlQuote(RstRslt(0).Fields(18).Value) & "'," & CStr(RstRslt(0).Fields(19).Value) & ")", , ADODB.CommandTypeEnum.adCmdText)
                RstRslt(0).MoveNext()
            Loop Until RstRslt(0).EOF
        End If
        RstRslt(0).Close()

        ProgBar.Value = ProgBar.Value + 1 : System.Windows.Forms.Application.DoEvents()
        Lbl(1).Text = "Μεταφορά ωραρίων..."
        Lbl(1).Refresh()
        ' Orario is copied in full, without a company filter.
        RstRslt(0).Open("Select * From Orario", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RstRslt(0).RecordCount > 0 Then
            Rowcnt = Rowcnt + RstRslt(0).RecordCount
            RstRslt(0).MoveFirst()
            Do
                ' The first six columns are quoted text. Only the last column, OdialIncl, is
                ' written bare.
                BackCon.Execute("Insert Into Orario (Ocode,Oper,Oparat,Odial,Oores,OdialOres,OdialIncl) Values ('" & SqlQuote(RstRslt(0).Fields(0).Value) & "','" & SqlQuote(RstRslt(0).Fields(1).Value) & "','" & SqlQuote(RstRslt(0).Fields(2).Value) & "','" & SqlQuote(RstRslt(0).Fields(3).Value) & "','" & SqlQuote(RstRslt(0).Fields(4).Value) & "','" & SqlQuote(RstRslt(0).Fields(5).Value) & "'," & CStr(RstRslt(0).Fields(6).Value) & ")", , ADODB.CommandTypeEnum.adCmdText)
                RstRslt(0).MoveNext()
            Loop Until RstRslt(0).EOF
        End If
        RstRslt(0).Close()

        ProgBar.Value = ProgBar.Value + 1 : System.Windows.Forms.Application.DoEvents()
        Lbl(1).Text = "Μεταφορά ταμείων..."
        Lbl(1).Refresh()
        ' Tam is copied in full. It is the fourth of the five tables that ignore the selected
        ' company.
        RstRslt(0).Open("Select * From Tam", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RstRslt(0).RecordCount > 0 Then
            Rowcnt = Rowcnt + RstRslt(0).RecordCount
            RstRslt(0).MoveFirst()
            Do
                ' Dpaket, at field 14, goes through CStr before SqlQuote and is quoted. It
                ' therefore lands as text in whatever form CStr gives that value. Positions 0, 1,
                ' 5, 7 and 12 are also quoted.
                BackCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf,KrKae,KrCode,Dpaket) Values ('" & SqlQuote(RstRslt(0).Fields(0).Value) & "','" & SqlQuote(RstRslt(0).Fields(1).Value) & "'," & CStr(RstRslt(0).Fields(2).Value) & "," & CStr(RstRslt(0).Fields(3).Value) & "," & CStr(RstRslt(0).Fields(4).Value) & ",'" & SqlQuote(RstRslt(0).Fields(5).Value) & "'," & CStr(RstRslt(0).Fields(6).Value) & ",'" & SqlQuote(RstRslt(0).Fields(7).Value) & "'," & CStr(RstRslt(0).Fields(8).Value) & "," & CStr(RstRslt(0).Fields(9).Value) & "," & CStr(RstRslt(0).Fields(10).Value) & "," & CStr(RstRslt(0).Fields(11).Value) & ",'" & SqlQuote(RstRslt(0).Fields(12).Value) & "'," & CStr(RstRslt(0).Fields(13).Value) & ",'" & SqlQuote(CStr(RstRslt(0).Fields(14).Value)) & "')", , ADODB.CommandTypeEnum.adCmdText)
                RstRslt(0).MoveNext()
            Loop Until RstRslt(0).EOF
        End If
        RstRslt(0).Close()

        ProgBar.Value = ProgBar.Value + 1 : System.Windows.Forms.Application.DoEvents()
        Lbl(1).Text = "Μεταφορά ιστορικών ταμείων..."
        Lbl(1).Refresh()
        ' TamIst is the last table copied without a company filter. All blocks after this one are
        ' limited to one company.
        RstRslt(0).Open("Select * From TamIst", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RstRslt(0).RecordCount > 0 Then
            Rowcnt = Rowcnt + RstRslt(0).RecordCount
            RstRslt(0).MoveFirst()
            Do
                ' Ietos and Imonth, at fields 1 and 2, are joined with & instead of CStr. The &
                ' operator turns them into text as well, so they land bare like the other numeric
                ' columns. Only Icode is quoted.
                BackCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & SqlQuote(RstRslt(0).Fields(0).Value) & "'," & RstRslt(0).Fields(1).Value & "," & RstRslt(0).Fields(2).Value & "," & CStr(RstRslt(0).Fields(3).Value) & "," & CStr(RstRslt(0).Fields(4).Value) & "," & CStr(RstRslt(0).Fields(5).Value) & "," & CStr(RstRslt(0).Fields(6).Value) & "," & CStr(RstRslt(0).Fields(7).Value) & "," & CStr(RstRslt(0).Fields(8).Value) & "," & CStr(RstRslt(0).Fields(9).Value) & "," & CStr(RstRslt(0).Fields(10).Value) & "," & CStr(RstRslt(0).Fields(11).Value) & "," & CStr(RstRslt(0).Fields(12).Value) & "," & CStr(RstRslt(0).Fields(13).Value) & "," & CStr(RstRslt(0).Fields(14).Value) & "," & CStr(RstRslt(0).Fields(15).Value) & "," & CStr(RstRslt(0).Fields(16).Value) & "," & CStr(RstRslt(0).Fields(17).Value) & "," & CStr(RstRslt(0).Fields(18).Value) & ")", , ADODB.CommandTypeEnum.adCmdText)
                RstRslt(0).MoveNext()
            Loop Until RstRslt(0).EOF
        End If
        RstRslt(0).Close()

        ProgBar.Value = ProgBar.Value + 1 : System.Windows.Forms.Application.DoEvents()
        Lbl(1).Text = "Μεταφορά εταιρείας..."
        Lbl(1).Refresh()
        ' From here on, each query keeps only rows whose Ccode equals the trimmed text of the
        ' Ccode box, so a code typed as " 12 " matches "12". The code is passed through SqlQuote
        ' before it is placed between quotes.
        RstRslt(0).Open("Select * From Company Where Ccode='" & SqlQuote(Trim(Ccode.Text)) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RstRslt(0).RecordCount > 0 Then
            Rowcnt = Rowcnt + RstRslt(0).RecordCount
            RstRslt(0).MoveFirst()
            Do
                ' Eighty-three columns are written, at positions 0 to 82. Positions 12–16, 53–56,
                ' 60, 61, 63, 68, 69, 77, 78 and 81 are written bare with CStr; every other
                ' position is quoted. LastUpd, at field 2, goes through CStr first, so its text
                ' form comes from CStr's formatting.
                BackCon.Execute("Insert Into Company (Ccode,Cepon,LastUpd,CnomMorf,CeidComp,Codos,Cpolh,Ctk,Cedra,Cthlef,CafmTayf,Cdoy,Cxaroga,Cstrogg,CaytoDays,CypolYper,Coikodom,CypokIka,Carfak,Cpateras,CikaCode,CikaPass,Camt,Yepon,Yonoma,Ypateras,Yodos,Ypolh,Ytk,Ythlef,Yafm,Ytayf,Ydoy,Tepon,Todos,Tthlef,Tafm,Tmemo,Iepon,Iodos,Ithlef,Iafm,Imemo,Lepon,Lodos,Lthlef,Lafm,Lmemo,Ldoy,Lmhtroo,Ladeias,CtaxisCode,CtaxisPass,ClockEtos,ClockMon,Cactive,CuseKlash,CxOraria,CapoKeim,Clogo,ClogoWid,ClogoHei,ClogTrap,Cmon,Cmemo,Tkepek,CtsayCode,CtsayPass,CorMhn,CorEtos,Ctrap,Ckad,CkadEfor,CergOrg,Ikepek,Cfile,Ckrypt,Thour,Ihour,Cemail,Ctpte,Cadia20,CsynErg) Values ('" & SqlQuote(RstRslt(0).Fields(0).Value) & "','" & SqlQuote(RstRslt(0).Fields(1).Value) & "','" & SqlQuote(CStr(RstRslt(0).Fields(2).Value)) & "','" & SqlQuote(RstRslt(0).Fields(3).Value) & "','" & SqlQuote(RstRslt(0).Fields(4).Value) & "','" & SqlQuote(RstRslt(0).Fields(5).Value) & "','" & SqlQuote(RstRslt(0).Fields(6).Value) & "','" & SqlQuote(RstRslt(0).Fields(7).Value) & "','" & SqlQuote(RstRslt(0).Fields(8).Value) & "','" & SqlQuote(RstRslt(0).Fields(9).Value) & "','" & SqlQuote(RstRslt(0).Fields(10).Value) & "','" & SqlQuote(RstRslt(0).Fields(11).Value) & "'," & CStr(RstRslt(0).Fields(12).Value) & "," & CStr(RstRslt(0).Fields(13).Value) & "," & CStr(RstRslt(0).Fields(14).Value) & "," & CStr(RstRslt(0).Fields(15).Value) & "," & CStr(RstRslt(0).Fields(16).Value) & ",'" & SqlQuote(RstRslt(0).Fields(17).Value) & "','" & SqlQuote(RstRslt(0).Fields(18).Value) & "','" & SqlQuote(RstRslt(0).Fields(19).Value) & "','" & SqlQuote(RstRslt(0).Fields(20).Value) & "','" & SqlQuote(RstRslt(0).Fields(21).Value) & "','" & SqlQuote(RstRslt(0).Fields(22).Value) & "','" & SqlQuote(RstRslt(0).Fields(23).Value) & "','" & SqlQuote(RstRslt(0).Fields(24).Value) & "','" & SqlQuote(RstRslt(0).Fields(25).Value) & "','" & SqlQuote(RstRslt(0).Fields(26).Value) & "','" & SqlQuote(RstRslt(0).Fields(27).Value) & "','" & SqlQuote(RstRslt(0).Fields(28).Value) & "','" & SqlQuote(RstRslt(0).Fields(29).Value) & "','" & SqlQuote(RstRslt(0).Fields(30).Value) & "','" & SqlQuote(RstRslt(0).Fields(31).Value) & "','" & SqlQuote(RstRslt(0).Fields(32).Value) & "','" & SqlQuote(RstRslt(0).Fields(33).Value) & "','" & SqlQuote(RstRslt(0).Fields(34).Value) & "','" & SqlQuote(RstRslt(0).Fields(35).Value) & "','" & SqlQuote(RstRslt(0).Fields(36).Value) & "','" & SqlQuote(RstRslt(0).Fields(37).Value) & "','" & SqlQuote(RstRslt(0).Fields(38).Value) & "','" & SqlQuote(RstRslt(0).Fields(39).Value) & "','" & SqlQuote(RstRslt(0).Fields(40).Value) & "','" & SqlQuote(RstRslt(0).Fields(41).Value) & "','" & SqlQuote(RstRslt(0).Fields(42).Value) & "','" & SqlQuote(RstRslt(0).Fields(43).Value) & "','" & SqlQuote(RstRslt(0).Fields(44).Value) & "','" & SqlQuote(RstRslt(0).Fields(45).Value) & "','" & SqlQuote(RstRslt(0).Fields(46).Value) & "','" & SqlQuote(RstRslt(0).Fields(47).Value) & "','" & SqlQuote(RstRslt(0).Fields(48).Value) & "','" & SqlQuote(RstRslt(0).Fields(49).Value) & "','" & SqlQuote(RstRslt(0).Fields(50).Value) & "','" & SqlQuote(RstRslt(0).Fields(51).Value) & "','" & SqlQuote(RstRslt(0).Fields(52).Value) & "'," & CStr(RstRslt(0).Fields(53).Value) & "," & CStr(RstRslt(0).Fields(54).Value) & "," & CStr(RstRslt(0).Fields(55).Value) & "," & CStr(RstRslt(0).Fields(56).Value) & ",'" & SqlQuote(RstRslt(0).Fields(57).Value) & "','" & SqlQuote(RstRslt(0).Fields(58).Value) & "','" & SqlQuote(RstRslt(0).Fields(59).Value) & "'," & CStr(RstRslt(0).Fields(60).Value) & "," & CStr(RstRslt(0).Fields(61).Value) & ",'" & SqlQuote(RstRslt(0).Fields(62).Value) & "'," & CStr(RstRslt(0).Fields(63).Value) & ",'" & SqlQuote(RstRslt(0).Fields(64).Value) & "','" & SqlQuote(RstRslt(0).Fields(65).Value) & "','" & SqlQuote(RstRslt(0).Fields(66).Value) & "','" & SqlQuote(RstRslt(0).Fields(67).Value) & "'," & CStr(RstRslt(0).Fields(68).Value) & "," & CStr(RstRslt(0).Fields(69).Value) & ",'" & SqlQuote(RstRslt(0).Fields(70).Value) & "','" & SqlQuote(RstRslt(0).Fields(71).Value) & "','" & SqlQuote(RstRslt(0).Fields(72).Value) & "','" & SqlQuote(RstRslt(0).Fields(73).Value) & "','" & SqlQuote(RstRslt(0).Fields(74).Value) & "','" & SqlQuote(RstRslt(0).Fields(75).Value) & "','" & SqlQuote(RstRslt(0).Fields(76).Value) & "'," & CStr(RstRslt(0).Fields(77).Value) & "," & CStr(RstRslt(0).Fields(78).Value) & ",'" & SqlQuote(RstRslt(0).Fields(79).Value) & "','" & SqlQuote(RstRslt(0).Fields(80).Value) & "'," & CStr(RstRslt(0).Fields(81).Value) & ",'" & SqlQuote(RstRslt(0).Fields(82).Value) & "')", , ADODB.CommandTypeEnum.adCmdText)
                RstRslt(0).MoveNext()
            Loop Until RstRslt(0).EOF
        End If
        RstRslt(0).Close()
        ' CompRest shares the company step. There is no label change or progress step between
        ' Company and CompRest, so both tables count toward the same bar increment.
        RstRslt(0).Open("Select * From CompRest Where Ccode='" & SqlQuote(Trim(Ccode.Text)) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RstRslt(0).RecordCount > 0 Then
            Rowcnt = Rowcnt + RstRslt(0).RecordCount
            RstRslt(0).MoveFirst()
            Do
                ' CdoroCalc at field 5 and TrapAa1–TrapAa4 at fields 8–11 are joined bare with &.
                ' The other thirteen columns are quoted text.
                BackCon.Execute("Insert Into CompRest (Ccode,SepeUser,SepePass,PtaxisCode,PtaxisPass,CdoroCalc,TrapPelCod,TrapKxp,TrapAa1,TrapAa2,TrapAa3,TrapAa4,Cid,ClogTrap,Camka,CsynApo,CsynEos,Ctpte1) Values ('" & SqlQuote(RstRslt(0).Fields(0).Value) & "','" & SqlQuote(RstRslt(0).Fields(1).Value) & "','" & SqlQuote(RstRslt(0).Fields(2).Value) & "','" & SqlQuote(RstRslt(0).Fields(3).Value) & "','" & SqlQuote(RstRslt(0).Fields(4).Value) & "'," & RstRslt(0).Fields(5).Value & ",'" & SqlQuote(RstRslt(0).Fields(6).Value) & "','" & SqlQuote(RstRslt(0).Fields(7).Value) & "'," & RstRslt(0).Fields(8).Value & "," & RstRslt(0).Fields(9).Value & "," & RstRslt(0).Fields(10).Value & "," & RstRslt(0).Fields(11).Value & ",'" & SqlQuote(RstRslt(0).Fields(12).Value) & "','" & SqlQuote(RstRslt(0).Fields(13).Value) & "','" & SqlQuote(RstRslt(0).Fields(14).Value) & "','" & SqlQuote(RstRslt(0).Fields(15).Value) & "','" & SqlQuote(RstRslt(0).Fields(16).Value) & "','" & SqlQuote(RstRslt(0).Fields(17).Value) & "')", , ADODB.CommandTypeEnum.adCmdText)
                RstRslt(0).MoveNext()
            Loop Until RstRslt(0).EOF
        End If
        RstRslt(0).Close()

        ProgBar.Value = ProgBar.Value + 1 : System.Windows.Forms.Application.DoEvents()
        ' There is no label update before ProsFor, so the company message stays on screen while
        ' these rows are copied.
        RstRslt(0).Open("Select * From ProsFor Where Ccode='" & SqlQuote(Trim(Ccode.Text)) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RstRslt(0).RecordCount > 0 Then
            Rowcnt = Rowcnt + RstRslt(0).RecordCount
            RstRslt(0).MoveFirst()
            Do
                ' Cetos and Ctype are written bare. Ccode, Ddats and Darth are quoted.
                BackCon.Execute("Insert Into ProsFor (Ccode,Cetos,Ctype,Ddats,Darth) Values ('" & SqlQuote(RstRslt(0).Fields(0).Value) & "'," & CStr(RstRslt(0).Fields(1).Value) & "," & CStr(RstRslt(0).Fields(2).Value) & ",'" & SqlQuote(RstRslt(0).Fields(3).Value) & "','" & SqlQuote(RstRslt(0).Fields(4).Value) & "')", , ADODB.CommandTypeEnum.adCmdText)
                RstRslt(0).MoveNext()
            Loop Until RstRslt(0).EOF
        End If
        RstRslt(0).Close()

        ProgBar.Value = ProgBar.Value + 1 : System.Windows.Forms.Application.DoEvents()
        Lbl(1).Text = "Μεταφορά αργιών..."
        Lbl(1).Refresh()
        ' Each Argies row is identified by Ccode and Cetos, and the Update below relies on that
        ' pair to find the row it has just inserted.
        RstRslt(0).Open("Select * From Argies Where Ccode='" & SqlQuote(Trim(Ccode.Text)) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RstRslt(0).RecordCount > 0 Then
            Rowcnt = Rowcnt + RstRslt(0).RecordCount
            RstRslt(0).MoveFirst()
            Do
                ' Only the first seventy-five source columns, at positions 0–74, are written here.
                ' Ccode and Cargies are quoted; Cetos and the seventy-two Pel, Ptr and Pem values
                ' are bare.
                BackCon.Execute("Insert Into Argies (Ccode,Cetos,Cargies,PelAm1,PelFo1,PelXa1,PelOg1,PelAm2,PelFo2,PelXa2,PelOg2,PelAm3,PelFo3,PelXa3,PelOg3,PelAm4,PelFo4,PelXa4,PelOg4,PelAm5,PelFo5,PelXa5,PelOg5,PelAm6,PelFo6,PelXa6,PelOg6,PtrAm1,PtrFo1,PtrXa1,PtrOg1,PtrAm2,PtrFo2,PtrXa2,PtrOg2,PtrAm3,PtrFo3,PtrXa3,PtrOg3,PtrAm4,PtrFo4,PtrXa4,PtrOg4,PtrAm5,PtrFo5,PtrXa5,PtrOg5,PtrAm6,PtrFo6,PtrXa6,PtrOg6,PemAm1,PemFo1,PemXa1,PemOg1,PemAm2,PemFo2,PemXa2,PemOg2,PemAm3,PemFo3,PemXa3,PemOg3,PemAm4,PemFo4,PemXa4,PemOg4,PemAm5,PemFo5,PemXa5,PemOg5,PemAm6,PemFo6,PemXa6,PemOg6) Values ('" & SqlQuote(RstRslt(0).Fields(0).Value) & "'," & CStr(RstRslt(0).Fields(1).Value) & ",'" & SqlQuote(RstRslt(0).Fields(2).Value) & "'," & CStr(RstRslt(0).Fields(3).Value) & "," & CStr(RstRslt(0).Fields(4).Value) & "," & CStr(RstRslt(0).Fields(5).Value) & "," & CStr(RstRslt(0).Fields(6).Value) & "," & CStr(RstRslt(0).Fields(7).Value) & "," & CStr(RstRslt(0).Fields(8).Value) & "," & CStr(RstRslt(0).Fields(9).Value) & "," & CStr(RstRslt(0).Fields(10).Value) & "," & CStr(RstRslt(0).Fields(11).Value) & "," & CStr(RstRslt(0).Fields(12).Value) & "," & CStr(RstRslt(0).Fields(13).Value) & "," & CStr(RstRslt(0).Fields(14).Value) & "," & CStr(RstRslt(0).Fields(15).Value) & "," & CStr(RstRslt(0).Fields(16).Value) & "," & CStr(RstRslt(0).Fields(17).Value) & "," & CStr(RstRslt(0).Fields(18).Value) & "," & CStr(RstRslt(0).Fields(19).Value) & "," & CStr(RstRslt(0).Fields(20).Value) & "," & CStr(RstRslt(0).Fields(21).Value) & "," & CStr(RstRslt(0).Fields(22).Value) & "," & CStr(RstRslt(0).Fields(23).Value) & "," & CStr(RstRslt(0).Fields(24).Value) & "," & CStr(RstRslt(0).Fields(25).Value) & "," & CStr(RstRslt(0).Fields(26).Value) & "," & CStr(RstRslt(0).Fields(27).Value) & "," & CStr(RstRslt(0).Fields(28).Value) & "," & CStr(RstRslt(0).Fields(29).Value) & "," & CStr(RstRslt(0).Fields(30).Value) & "," & CStr(RstRslt(0).Fields(31).Value) & "," & CStr(RstRslt(0).Fields(32).Value) & "," & CStr(RstRslt(0).Fields(33).Value) & "," & CStr(RstRslt(0).Fields(34).Value) & "," & CStr(RstRslt(0).Fields(35).Value) & "," & CStr(RstRslt(0).Fields(36).Value) & "," & CStr(RstRslt(0).Fields(37).Value) & "," & CStr(RstRslt(0).Fields(38).Value) & "," & CStr(RstRslt(0).Fields(39).Value) & "," & CStr(RstRslt(0).Fields(40).Value) & "," & CStr(RstRslt(0).Fields(41).Value) & "," & CStr(RstRslt(0).Fields(42).Value) & "," & CStr(RstRslt(0).Fields(43).Value) & "," & CStr(RstRslt(0).Fields(44).Value) & "," & CStr(RstRslt(0).Fields(45).Value) & "," & CStr(RstRslt(0).Fields(46).Value) & "," & CStr(RstRslt(0).Fields(47).Value) & "," & CStr(RstRslt(0).Fields(48).Value) & "," & CStr(RstRslt(0).Fields(49).Value) & "," & CStr(RstRslt(0).Fields(50).Value) & "," & CStr(RstRslt(0).Fields(51).Value) & "," & CStr(RstRslt(0).Fields(52).Value) & "," & CStr(RstRslt(0).Fields(53).Value) & "," & CStr(RstRslt(0).Fields(54).Value) & "," & CStr(RstRslt(0).Fields(55).Value) & "," & CStr(RstRslt(0).Fields(56).Value) & "," & CStr(RstRslt(0).Fields(57).Value) & "," & CStr(RstRslt(0).Fields(58).Value) & "," & CStr(RstRslt(0).Fields(59).Value) & "," & CStr(RstRslt(0).Fields(60).Value) & "," & CStr(RstRslt(0).Fields(61).Value) & "," & CStr(RstRslt(0).Fields(62).Value) & "," & CStr(RstRslt(0).Fields(63).Value) & "," & CStr(RstRslt(0).Fields(64).Value) & "," & CStr(RstRslt(0).Fields(65).Value) & "," & CStr(RstRslt(0).Fields(66).Value) & "," & CStr(RstRslt(0).Fields(67).Value) & "," & CStr(RstRslt(0).Fields(68).Value) & "," & CStr(RstRslt(0).Fields(69).Value) & "," & CStr(RstRslt(0).Fields(70).Value) & "," & CStr(RstRslt(0).Fields(71).Value) & "," & CStr(RstRslt(0).Fields(72).Value) & "," & CStr(RstRslt(0).Fields(73).Value) & "," & CStr(RstRslt(0).Fields(74).Value) & ")", , ADODB.CommandTypeEnum.adCmdText)
                ' This must run after the Insert above, because it fills columns 75–110 (the Pyp
                ' values) on the row that Insert created. It finds that row by Ccode and Cetos
                ' from fields 0 and 1. If BackCon already held other rows with the same Ccode and
                ' Cetos, every matching row receives these values.
                BackCon.Execute("Update Argies Set PypAm1=" & CStr(RstRslt(0).Fields(75).Value) & ",PypFo1=" & CStr(RstRslt(0).Fields(76).Value) & ",PypXa1=" & CStr(RstRslt(0).Fields(77).Value) & ",PypOg1=" & CStr(RstRslt(0).Fields(78).Value) & ",PypOgF1=" & CStr(RstRslt(0).Fields(79).Value) & ",PypAm2=" & CStr(RstRslt(0).Fields(80).Value) & ",PypFo2=" & CStr(RstRslt(0).Fields(81).Value) & ",PypXa2=" & CStr(RstRslt(0).Fields(82).Value) & ",PypOg2=" & CStr(RstRslt(0).Fields(83).Value) & ",PypOgF2=" & CStr(RstRslt(0).Fields(84).Value) & ",PypAm3=" & CStr(RstRslt(0).Fields(85).Value) & ",PypFo3=" & CStr(RstRslt(0).Fields(86).Value) & ",PypXa3=" & CStr(RstRslt(0).Fields(87).Value) & ",PypOg3=" & CStr(RstRslt(0).Fields(88).Value) & ",PypOgF3=" & CStr(RstRslt(0).Fields(89).Value) & ",PypAm4=" & CStr(RstRslt(0).Fields(90).Value) & ",PypFo4=" & CStr(RstRslt(0).Fields(91).Value) & ",PypXa4=" & CStr(RstRslt(0).Fields(92).Value) & ",PypOg4=" & CStr(RstRslt(0).Fields(93).Value) & ",PypOgF4=" & CStr(RstRslt(0).Fields(94).Value) & ",PypAm5=" & CStr(RstRslt(0).Fields(95).Value) & ",PypFo5=" & CStr(RstRslt(0).Fields(96).Value) & ",PypXa5=" & CStr(RstRslt(0).Fields(97).Value) & ",PypOg5=" & CStr(RstRslt(0).Fields(98).Value) & ",PypOgF5=" & CStr(RstRslt(0).Fields(99).Value) & ",PypAm6=" & CStr(RstRslt(0).Fields(100).Value) & ",PypFo6=" & CStr(RstRslt(0).Fields(101).Value) & ",PypXa6=" & CStr(RstRslt(0).Fields(102).Value) & ",PypOg6=" & CStr(RstRslt(0).Fields(103).Value) & ",PypOgF6=" & CStr(RstRslt(0).Fields(104).Value) & ",PypEisfAll1=" & CStr(RstRslt(0).Fields(105).Value) & ",PypEisfAll2=" & CStr(RstRslt(0).Fields(106).Value) & ",PypEisfAll3=" & CStr(RstRslt(0).Fields(107).Value) & ",PypEisfAll4=" & CStr(RstRslt(0).Fields(108).Value) & ",PypEisfAll5=" & CStr(RstRslt(0).Fields(109).Value) & ",PypEisfAll6=" & CStr(RstRslt(0).Fields(110).Value) & " Where Ccode='" & SqlQuote(RstRslt(0).Fields(0).Value) & "' And Cetos=" & CStr(RstRslt(0).Fields(1).Value), , ADODB.CommandTypeEnum.adCmdText)
                ' MoveNext comes after both statements, so each source row produces one Insert
                ' followed by one Update.
                RstRslt(0).MoveNext()
            Loop Until RstRslt(0).EOF
        End If
        RstRslt(0).Close()

        ProgBar.Value = ProgBar.Value + 1 : System.Windows.Forms.Application.DoEvents()
        Lbl(1).Text = "Μεταφορά υποκαταστημάτων εταιρείας..."
        Lbl(1).Refresh()
        ' Ypo rows are selected with the same trimmed Ccode filter, so only the branches of the
        ' selected company are copied.
        RstRslt(0).Open("Select * From Ypo Where Ccode='" & SqlQuote(Trim(Ccode.Text)) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RstRslt(0).RecordCount > 0 Then
            Rowcnt = Rowcnt + RstRslt(0).RecordCount
            RstRslt(0).MoveFirst()
            Do
                ' Thirty-eight columns are written. Positions 7, 21, 30, 31 and 37 are bare; all
                ' others are quoted.
                BackCon.Execute("Insert Into Ypo (Ccode,Ycode,Yaddr,Ycity,Ytk,Ythl,Yika,Ymain,Ypar,Ylog,Tepon,Todos,Tthlef,Tafm,Tmemo,Iepon,Iodos,Ithlef,Iafm,Imemo,YkadEfor,Yenerg,Tkepek,Ikepek,OaedCode,SepeCode,PerCode,KalCode,DimCode,KoinCode,Thour,Ihour,YprotPin,YdatPin,Ykad,Tlhxh,Ilhxh,YweekAp) Values ('" & SqlQuote(RstRslt(0).Fields(0).Value) & "','" & SqlQuote(RstRslt(0).Fields(1).Value) & "','" & SqlQuote(RstRslt(0).Fields(2).Value) & "','" & SqlQuote(RstRslt(0).Fields(3).Value) & "','" & SqlQuote(RstRslt(0).Fields(4).Value) & "','" & SqlQuote(RstRslt(0).Fields(5).Value) & "','" & SqlQuote(RstRslt(0).Fields(6).Value) & "'," & CStr(RstRslt(0).Fields(7).Value) & ",'" & SqlQuote(RstRslt(0).Fields(8).Value) & "','" & SqlQuote(RstRslt(0).Fields(9).Value) & "','" & SqlQuote(RstRslt(0).Fields(10).Value) & "','" & SqlQuote(RstRslt(0).Fields(11).Value) & "','" & SqlQuote(RstRslt(0).Fields(12).Value) & "','" & SqlQuote(RstRslt(0).Fields(13).Value) & "','" & SqlQuote(RstRslt(0).Fields(14).Value) & "','" & SqlQuote(RstRslt(0).Fields(15).Value) & "','" & SqlQuote(RstRslt(0).Fields(16).Value) & "','" & SqlQuote(RstRslt(0).Fields(17).Value) & "','" & SqlQuote(RstRslt(0).Fields(18).Value) & "','" & SqlQuote(RstRslt(0).Fields(19).Value) & "','" & SqlQuote(RstRslt(0).Fields(20).Value) & "'," & CStr(RstRslt(0).Fields(21).Value) & ",'" & SqlQuote(RstRslt(0).Fields(22).Value) & "','" & SqlQuote(RstRslt(0).Fields(23).Value) & "','" & SqlQuote(RstRslt(0).Fields(24).Value) & "','" & SqlQuote(RstRslt(0).Fields(25).Value) & "','" & SqlQuote(RstRslt(0).Fields(26).Value) & "','" & SqlQuote(RstRslt(0).Fields(27).Value) & "','" & SqlQuote(RstRslt(0).Fields(28).Value) & "','" & SqlQuote(RstRslt(0).Fields(29).Value) & "'," & CStr(RstRslt(0).Fields(30).Value) & "," & CStr(RstRslt(0).Fields(31).Value) & ",'" & SqlQuote(RstRslt(0).Fields(32).Value) & "','" & SqlQuote(RstRslt(0).Fields(33).Value) & "','" & SqlQuote(RstRslt(0).Fields(34).Value) & "','" & SqlQuote(RstRslt(0).Fields(35).Value) & "','" & SqlQuote(RstRslt(0).Fields(36).Value) & "'," & CStr(RstRslt(0).Fields(37).Value) & ")", , ADODB.CommandTypeEnum.adCmdText)
                RstRslt(0).MoveNext()
            Loop Until RstRslt(0).EOF
        End If
        RstRslt(0).Close()
        ' This ninth step is the last. It runs after the final Close, so the bar only moves once
        ' the Ypo rows are all written.
        ProgBar.Value = ProgBar.Value + 1 : System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' SqlQuote turns any field value into text that is safe to place between single quotes in the
    ''' Inserts above.
    ''' </summary>
    Private Function SqlQuote(ByVal Value As Object) As String
        ' Concatenating with "" turns Nothing or DBNull into an empty string, so a null text
        ' column is written as '' rather than NULL. Replace then doubles each apostrophe: O'Neil
        ' becomes O''Neil, which the outer quotes make 'O''Neil'.
        Return Replace(CStr(Value & ""), "'", "''")
    End Function

End Class
