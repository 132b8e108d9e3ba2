' Copies one company's rows, plus every row of Jobs, from the source database on MisCon into the
' backup connection passed in, one table at a time, using literal SQL statements. For each of nine
' tables, BackCmp4 opens RstRslt(0) on the source with a keyset cursor, writes each row to BackCon
' with Execute, adds the table's row count to the caller's Rowcnt, closes the recordset and
' advances ProgBar by one while Lbl(1) shows the current step. Oik rows take four statements each,
' and every other table takes one per row. Text values pass through EscSql. The first four queries
' put the company code into the query text, while the last four get it from CmpRows, which binds
' it as a parameter. RstRslt(0) is reused in sequence, so each table's recordset must be closed
' before the next one is opened.
Option Strict Off
Option Explicit On
Imports ADODB
Partial Public Class BackRestCmp
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Runs the nine copy steps in a fixed order on the UI thread. BackCon must already be open on
	''' the backup database, and its tables must already exist with the listed columns. Rowcnt is
	''' ByRef and only ever grows, by each source table's RecordCount. The caller therefore gets its
	''' starting value plus the number of source rows read. For example, 10 on entry, with 3 Logs
	''' rows, 5 Oik rows and every other table empty, gives 18.
	''' </summary>
	Private Sub BackCmp4(ByVal BackCon As ADODB.Connection, ByRef Rowcnt As Integer)

        ' Loop counter for the generated Osposo column suffixes. It only has to reach 30, well
        ' inside the Byte range.
        Dim i As Byte
        ' Holds the third Oik Update. That statement is assembled piece by piece because its sixty
        ' column names are generated rather than written out.
        Dim CommSt As String

        ' Lbl(1) carries the status text for each step. Refresh repaints it at once, because the
        ' copy loops below keep the UI thread busy and would otherwise leave the old text on
        ' screen until they finish.
        Lbl(1).Text = "Μεταφορά λογαριασμών εταιρείας..."
        Lbl(1).Refresh()

        ' A keyset, read-only cursor gives a real RecordCount. A
        ' forward-only cursor would report -1 and the copy below would be skipped. The company
        ' code is trimmed and its quotes doubled so it stays inside the SQL string literal.
        RstRslt(0).Open("Select * From Logs Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        ' When RecordCount is zero the loop is skipped entirely. An empty source table still
        ' closes the recordset and advances the progress bar.
        If RstRslt(0).RecordCount > 0 Then
            ' The rows are counted up front from RecordCount, before any insert runs. The total
            ' therefore reflects rows read from the source, not rows confirmed as written.
            Rowcnt = Rowcnt + RstRslt(0).RecordCount
            ' MoveFirst puts the cursor on the first row. The keyset cursor allows this
            ' repositioning after RecordCount has been read.
            RstRslt(0).MoveFirst()
            ' A post-test loop runs its body before checking EOF. That is only sound because the
            ' RecordCount > 0 test above guarantees a current row on the first pass.
            Do
                ' Values are taken by ordinal position, Fields(0) to Fields(16), against the 17
                ' listed columns. If the source Logs table's column order changes, values will
                ' land in the wrong columns without any error. The final argument, adCmdText,
                ' sends the string as plain SQL. Every column here is written as quoted text.
                BackCon.Execute("Insert Into Logs " & _
                                      "(" & _
                                      "Ccode," & _
                                      "LtamCod," & _
                                      "LtamLogs1," & _
                                      "LtamLogs2," & _
                                      "LcostCod," & _
                                      "LcostLogs," & _
                                      "LepagCod," & _
                                      "LepagLogs1," & _
                                      "LepagLogs2," & _
                                      "LempLogs," & _
                                      "LtritLogs," & _
                                      "LhmLogs1," & _
                                      "LhmLogs2," & _
                                      "LypaLogs1," & _
                                      "Lypalogs2," & _
                                      "LtamLogs3," & _
                                      "LtamLogs4" & _
                                      ") " & _
                                      "Values " & _
                                      "(" & _
                                      "'" & EscSql(RstRslt(0).Fields(0).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(1).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(2).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(3).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(4).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(5).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(6).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(7).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(8).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(9).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(10).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(11).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(12).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(13).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(14).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(15).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(16).Value) & "'" & _
                                      ")", , ADODB.CommandTypeEnum.adCmdText)
                ' Moving past the last row sets EOF, which ends the loop.
                RstRslt(0).MoveNext()
            Loop While Not RstRslt(0).EOF
        End If
        ' RstRslt(0) is reused for every table, so it must be closed here. ADO refuses to Open a
        ' recordset that is already open.
        RstRslt(0).Close()

        ' The method makes one progress step per table, nine in all. The caller must leave room
        ' for nine increments below ProgBar.Maximum, because setting Value above Maximum raises an
        ' exception.
        ProgBar.Value = ProgBar.Value + 1
        ' DoEvents lets the form handle pending paint and input messages between tables, since
        ' nothing else yields while the copy runs.
        Application.DoEvents()

        Lbl(1).Text = "Μεταφορά κινήσεων οικοδομικών έργων..."
        Lbl(1).Refresh()

        ' Uses the same inline company filter as Logs: the code is trimmed and its quotes doubled
        ' before it goes into the literal.
        RstRslt(0).Open("Select * From Oik Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RstRslt(0).RecordCount > 0 Then
            Rowcnt = Rowcnt + RstRslt(0).RecordCount
            RstRslt(0).MoveFirst()
            Do
                ' Each Oik row is written in four statements. This Insert creates the row with
                ' only its seven key columns, and the three Updates that follow fill in the rest,
                ' each finding the new row by the same seven keys. The Insert must run first, or
                ' the Updates match nothing and change no rows. Fields 4 to 6 go in unquoted, so
                ' they must hold values that CStr can turn into number text; CStr cannot convert a
                ' database Null.
                BackCon.Execute("Insert Into Oik " & _
                                      "(" & _
                                      "Ccode," & _
                                      "Pcode," & _
                                      "Jcode," & _
                                      "Ecode," & _
                                      "Oetos," & _
                                      "Omonth," & _
                                      "Oapod" & _
                                      ") " & _
                                      "Values " & _
                                      "(" & _
                                      "'" & EscSql(RstRslt(0).Fields(0).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(1).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(2).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(3).Value) & "'," & _
                                      CStr(RstRslt(0).Fields(4).Value) & "," & _
                                      CStr(RstRslt(0).Fields(5).Value) & "," & _
                                      CStr(RstRslt(0).Fields(6).Value) & _
                                      ")", , ADODB.CommandTypeEnum.adCmdText)
                ' Fills the first part of the remaining columns. Source ordinals are not taken in
                ' order here. For example, OflAsth reads Fields(152), and the OergazAx and
                ' OergodAx pairs interleave ordinals 58, 59, 62 and 63 with 60, 61, 64 and 65.
                ' Across the Insert and the three Updates, every ordinal from 0 to 156 is read, so
                ' the source Oik must have at least 157 columns in exactly this order. Text
                ' columns are quoted through EscSql, and numeric ones are spliced in with CStr.
                BackCon.Execute("Update Oik Set " & _
                                                "Ohmeres1=" & CStr(RstRslt(0).Fields(76).Value) & "," & _
                                                "Ohmeres2=" & CStr(RstRslt(0).Fields(77).Value) & "," & _
                                                "Ohmeres3=" & CStr(RstRslt(0).Fields(78).Value) & "," & _
                                                "Ohmeres4=" & CStr(RstRslt(0).Fields(79).Value) & "," & _
                                                "Odays=" & CStr(RstRslt(0).Fields(7).Value) & "," & _
                                                "Okyriak1=" & CStr(RstRslt(0).Fields(8).Value) & "," & _
                                                "Okyriak2=" & CStr(RstRslt(0).Fields(9).Value) & "," & _
                                                "Okyriak3=" & CStr(RstRslt(0).Fields(10).Value) & "," & _
                                                "Okyriak4=" & CStr(RstRslt(0).Fields(11).Value) & "," & _
                                                "Oapol1=" & CStr(RstRslt(0).Fields(12).Value) & "," & _
                                                "Oapol2=" & CStr(RstRslt(0).Fields(13).Value) & "," & _
                                                "Oapol3=" & CStr(RstRslt(0).Fields(14).Value) & "," & _
                                                "Oapol4=" & CStr(RstRslt(0).Fields(15).Value) & "," & _
                                                "Ohours01=" & CStr(RstRslt(0).Fields(16).Value) & "," & _
                                                "Ohours02=" & CStr(RstRslt(0).Fields(17).Value) & "," & _
                                                "Ohours03=" & CStr(RstRslt(0).Fields(18).Value) & "," & _
                                                "Ohours04=" & CStr(RstRslt(0).Fields(19).Value) & "," & _
                                                "Ohours05=" & CStr(RstRslt(0).Fields(20).Value) & "," & _
                                                "Ohours06=" & CStr(RstRslt(0).Fields(21).Value) & "," & _
                                                "Ohours07=" & CStr(RstRslt(0).Fields(22).Value) & "," & _
                                                "Ohours08=" & CStr(RstRslt(0).Fields(23).Value) & "," & _
                                                "Otakt='" & EscSql(RstRslt(0).Fields(24).Value) & "'" & "," & _
                                                "OepidCod='" & EscSql(RstRslt(0).Fields(25).Value) & "'," & _
                                                "OtamCod='" & EscSql(RstRslt(0).Fields(26).Value) & "'," & _
                                                "Oscode='" & EscSql(RstRslt(0).Fields(27).Value) & "'," & _
                                                "Ospin='" & EscSql(RstRslt(0).Fields(28).Value) & "'," & _
                                                "Osepid='" & EscSql(RstRslt(0).Fields(29).Value) & "'," & _
                                                "Osypol='" & EscSql(RstRslt(0).Fields(30).Value) & "'," & _
                                                "Osetos=" & CStr(RstRslt(0).Fields(31).Value) & "," & _
                                                "Osmon=" & CStr(RstRslt(0).Fields(32).Value) & "," & _
                                                "OdtAsth1=" & CStr(RstRslt(0).Fields(33).Value) & "," & _
                                                "OdtAsth2=" & CStr(RstRslt(0).Fields(34).Value) & "," & _
                                                "OprAsth1=" & CStr(RstRslt(0).Fields(35).Value) & "," & _
                                                "OprAsth2=" & CStr(RstRslt(0).Fields(36).Value) & "," & _
                                                "OasthDt1='" & EscSql(RstRslt(0).Fields(37).Value) & "'," & _
                                                "OasthDt2='" & EscSql(RstRslt(0).Fields(38).Value) & "'," & _
                                                "OflAsth='" & EscSql(RstRslt(0).Fields(152).Value) & "'" & "," & _
                                                "Oflag=" & CStr(RstRslt(0).Fields(39).Value) & "," & _
                                                "OergazAx11=" & CStr(RstRslt(0).Fields(58).Value) & "," & _
                                                "OergazAx12=" & CStr(RstRslt(0).Fields(59).Value) & "," & _
                                                "OergazAx21=" & CStr(RstRslt(0).Fields(62).Value) & "," & _
                                                "OergazAx22=" & CStr(RstRslt(0).Fields(63).Value) & "," & _
                                                "OergodAx11=" & CStr(RstRslt(0).Fields(60).Value) & "," & _
                                                "OergodAx12=" & CStr(RstRslt(0).Fields(61).Value) & "," & _
                                                "OergodAx21=" & CStr(RstRslt(0).Fields(64).Value) & "," & _
                                                "OergodAx22=" & CStr(RstRslt(0).Fields(65).Value) & "," & _
                                                "Odiast1='" & EscSql(RstRslt(0).Fields(72).Value) & "'," & _
                                                "Odiast2='" & EscSql(RstRslt(0).Fields(73).Value) & "'," & _
                                                "Odiast3='" & EscSql(RstRslt(0).Fields(74).Value) & "'," & _
                                                "Odiast4='" & EscSql(RstRslt(0).Fields(75).Value) & "'" & _
                                      " Where " & _
                                      "Ccode='" & EscSql(RstRslt(0).Fields(0).Value) & "' And " & _
                                      "Pcode='" & EscSql(RstRslt(0).Fields(1).Value) & "' And " & _
                                      "Jcode='" & EscSql(RstRslt(0).Fields(2).Value) & "' And " & _
                                      "Ecode='" & EscSql(RstRslt(0).Fields(3).Value) & "' And " & _
                                      "Oetos=" & CStr(RstRslt(0).Fields(4).Value) & " And " & _
                                      "Omonth=" & CStr(RstRslt(0).Fields(5).Value) & " And " & _
                                      "Oapod=" & CStr(RstRslt(0).Fields(6).Value), , ADODB.CommandTypeEnum.adCmdText)
                ' Fills the second part: amounts and flags, again drawn from scattered ordinals.
                ' For example, Oprokat1 to Oprokat4 come from Fields(147) to Fields(150), and
                ' Xhmer, Xores1 and Xores2 come from the last three, 154 to 156. The Where clause
                ' is rebuilt from the same seven key fields, quoted and unquoted exactly as in the
                ' Insert, so it matches the row just created.
                BackCon.Execute("Update Oik Set " & _
                                                "Omisthos=" & CStr(RstRslt(0).Fields(40).Value) & "," & _
                                                "Oaxia01=" & CStr(RstRslt(0).Fields(41).Value) & "," & _
                                                "Oaxia02=" & CStr(RstRslt(0).Fields(42).Value) & "," & _
                                                "Oaxia03=" & CStr(RstRslt(0).Fields(43).Value) & "," & _
                                                "Oaxia04=" & CStr(RstRslt(0).Fields(44).Value) & "," & _
                                                "Oaxia05=" & CStr(RstRslt(0).Fields(45).Value) & "," & _
                                                "Oaxia06=" & CStr(RstRslt(0).Fields(46).Value) & "," & _
                                                "Oaxia07=" & CStr(RstRslt(0).Fields(47).Value) & "," & _
                                                "Oaxia08=" & CStr(RstRslt(0).Fields(48).Value) & "," & _
                                                "Oaxia3=" & CStr(RstRslt(0).Fields(49).Value) & "," & _
                                                "Oepidoma=" & CStr(RstRslt(0).Fields(50).Value) & "," & _
                                                "OepidAxia1=" & CStr(RstRslt(0).Fields(51).Value) & "," & _
                                                "OepidAxia2=" & CStr(RstRslt(0).Fields(52).Value) & "," & _
                                                "Oprokat1=" & CStr(RstRslt(0).Fields(147).Value) & "," & _
                                                "Oprokat2=" & CStr(RstRslt(0).Fields(148).Value) & "," & _
                                                "Oprokat3=" & CStr(RstRslt(0).Fields(149).Value) & "," & _
                                                "Oprokat4=" & CStr(RstRslt(0).Fields(150).Value) & "," & _
                                                "Oanadrom=" & CStr(RstRslt(0).Fields(53).Value) & "," & _
                                                "OanStEt=" & CStr(RstRslt(0).Fields(54).Value) & "," & _
                                                "OanEndEt=" & CStr(RstRslt(0).Fields(55).Value) & "," & _
                                                "OanStMon=" & CStr(RstRslt(0).Fields(56).Value) & "," & _
                                                "OanEndMon=" & CStr(RstRslt(0).Fields(57).Value) & "," & _
                                                "OergazXart=" & CStr(RstRslt(0).Fields(66).Value) & "," & _
                                                "OergodXart=" & CStr(RstRslt(0).Fields(67).Value) & "," & _
                                                "OergazOga=" & CStr(RstRslt(0).Fields(68).Value) & "," & _
                                                "OergodOga=" & CStr(RstRslt(0).Fields(69).Value) & "," & _
                                                "Otriet=" & CStr(RstRslt(0).Fields(143).Value) & "," & _
                                                "Oprtpro='" & EscSql(RstRslt(0).Fields(151).Value) & "'" & "," & _
                                                "Ofmy1=" & CStr(RstRslt(0).Fields(70).Value) & "," & _
                                                "Ofmy2=" & CStr(RstRslt(0).Fields(71).Value) & "," & _
                                                "OeisfAll=" & CStr(RstRslt(0).Fields(153).Value) & "," & _
                                                "OlockRec=" & CStr(RstRslt(0).Fields(80).Value) & "," & _
                                                "OlockApd=" & CStr(RstRslt(0).Fields(81).Value) & "," & _
                                                "OdieHours=" & CStr(RstRslt(0).Fields(142).Value) & "," & _
                                                "Oeidasf='" & EscSql(RstRslt(0).Fields(144).Value) & "'" & "," & _
                                                "Okad='" & EscSql(RstRslt(0).Fields(145).Value) & "'" & "," & _
                                                "Okadeid='" & EscSql(RstRslt(0).Fields(146).Value) & "'" & "," & _
                                                "Xhmer='" & EscSql(RstRslt(0).Fields(154).Value) & "'" & "," & _
                                                "Xores1='" & EscSql(RstRslt(0).Fields(155).Value) & "'" & "," & _
                                                "Xores2='" & EscSql(RstRslt(0).Fields(156).Value) & "'" & _
                                      " Where " & _
                                      "Ccode='" & EscSql(RstRslt(0).Fields(0).Value) & "' And " & _
                                      "Pcode='" & EscSql(RstRslt(0).Fields(1).Value) & "' And " & _
                                      "Jcode='" & EscSql(RstRslt(0).Fields(2).Value) & "' And " & _
                                      "Ecode='" & EscSql(RstRslt(0).Fields(3).Value) & "' And " & _
                                      "Oetos=" & CStr(RstRslt(0).Fields(4).Value) & " And " & _
                                      "Omonth=" & CStr(RstRslt(0).Fields(5).Value) & " And " & _
                                      "Oapod=" & CStr(RstRslt(0).Fields(6).Value), , ADODB.CommandTypeEnum.adCmdText)

                ' Fills the third part: sixty amount columns whose names follow a fixed pattern,
                ' so the statement generates them instead of listing them.
                CommSt = "Update Oik Set "
                ' First block: for i from 1 to 30, Fields(i + 81) goes into Osposo1 followed by a
                ' two-digit i. For i = 1 this gives Osposo101 from Fields(82), and for i = 9,
                ' Osposo109 from Fields(90). For i = 10 no zero is added, giving Osposo110 from
                ' Fields(91). For i = 30 it gives Osposo130 from Fields(111).
                For i = 1 To 30
                    ' IIf pads single digits with a leading zero, so every generated name has the
                    ' same width. Each assignment ends with a comma, including the last one.
                    CommSt = CommSt & "Osposo1" & IIf(i <= 9, "0" & CStr(i), CStr(i)) & "=" & CStr(RstRslt(0).Fields(i + 81).Value) & ","
                Next i
                ' Second block: the same pattern with Osposo2 and Fields(i + 111). So i = 1 gives
                ' Osposo201 from Fields(112), and i = 30 gives Osposo230 from Fields(141).
                ' Together the two blocks cover ordinals 82 to 141 with no gaps or overlap.
                For i = 1 To 30
                    CommSt = CommSt & "Osposo2" & IIf(i <= 9, "0" & CStr(i), CStr(i)) & "=" & CStr(RstRslt(0).Fields(i + 111).Value) & ","
                Next i
                ' Drops the trailing comma left by the last assignment. With sixty assignments the
                ' string always ends in a comma at this point, so exactly one character is
                ' removed.
                CommSt = Strings.Left(CommSt, Len(CommSt) - 1)
                ' Uses the same seven-key Where clause as the two Updates above, built the same
                ' way.
                CommSt = CommSt & " Where " & _
                                  "Ccode='" & EscSql(RstRslt(0).Fields(0).Value) & "' And " & _
                                  "Pcode='" & EscSql(RstRslt(0).Fields(1).Value) & "' And " & _
                                  "Jcode='" & EscSql(RstRslt(0).Fields(2).Value) & "' And " & _
                                  "Ecode='" & EscSql(RstRslt(0).Fields(3).Value) & "' And " & _
                                  "Oetos=" & CStr(RstRslt(0).Fields(4).Value) & " And " & _
                                  "Omonth=" & CStr(RstRslt(0).Fields(5).Value) & " And " & _
                                  "Oapod=" & CStr(RstRslt(0).Fields(6).Value)
                ' Runs the assembled statement as plain SQL, the last of the four statements for
                ' this row.
                BackCon.Execute(CommSt, , ADODB.CommandTypeEnum.adCmdText)

                RstRslt(0).MoveNext()
            Loop While Not RstRslt(0).EOF
        End If
        RstRslt(0).Close()

        ProgBar.Value = ProgBar.Value + 1
        Application.DoEvents()

        Lbl(1).Text = "Μεταφορά στοιχείων Α.Π.Δ. οικοδομικών έργων..."
        Lbl(1).Refresh()

        ' Selects OikApd rows for the company, with the same inline, quote-doubled filter.
        RstRslt(0).Open("Select * From OikApd Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RstRslt(0).RecordCount > 0 Then
            Rowcnt = Rowcnt + RstRslt(0).RecordCount
            RstRslt(0).MoveFirst()
            Do
                ' Column order differs between source and target here. The source's Fields(1) goes
                ' into Ecode, while Fields(2) and Fields(3) go into Pcode and Jcode. Keep this
                ' mapping if either list is edited. Fields 4 to 12 are spliced in unquoted with
                ' CStr, and Fields 13 to 16 are quoted text.
                BackCon.Execute("Insert Into OikApd " & _
                                      "(" & _
                                      "Ccode," & _
                                      "Pcode," & _
                                      "Jcode," & _
                                      "Ecode," & _
                                      "Aetos," & _
                                      "Amonth," & _
                                      "AapodType," & _
                                      "AapdType," & _
                                      "Adays," & _
                                      "Ahmer," & _
                                      "Aapod," & _
                                      "AergazAx," & _
                                      "AergodAx," & _
                                      "Apaket," & _
                                      "Aapo," & _
                                      "Aeos," & _
                                      "Aika" & _
                                      ") " & _
                                      "Values " & _
                                      "(" & _
                                      "'" & EscSql(RstRslt(0).Fields(0).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(2).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(3).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(1).Value) & "'," & _
                                      CStr(RstRslt(0).Fields(4).Value) & "," & _
                                      CStr(RstRslt(0).Fields(5).Value) & "," & _
                                      CStr(RstRslt(0).Fields(6).Value) & "," & _
                                      CStr(RstRslt(0).Fields(7).Value) & "," & _
                                      CStr(RstRslt(0).Fields(8).Value) & "," & _
                                      CStr(RstRslt(0).Fields(9).Value) & "," & _
                                      CStr(RstRslt(0).Fields(10).Value) & "," & _
                                      CStr(RstRslt(0).Fields(11).Value) & "," & _
                                      CStr(RstRslt(0).Fields(12).Value) & _
                                      ",'" & EscSql(RstRslt(0).Fields(13).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(14).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(15).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(16).Value) & "')", , ADODB.CommandTypeEnum.adCmdText)
                RstRslt(0).MoveNext()
            Loop While Not RstRslt(0).EOF
        End If
        RstRslt(0).Close()

        ProgBar.Value = ProgBar.Value + 1
        Application.DoEvents()

        Lbl(1).Text = "Μεταφορά οικοδομικών έργων..."
        Lbl(1).Refresh()

        ' Selects Project rows for the company, with the same inline filter as above.
        RstRslt(0).Open("Select * From Project Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RstRslt(0).RecordCount > 0 Then
            Rowcnt = Rowcnt + RstRslt(0).RecordCount
            RstRslt(0).MoveFirst()
            Do
                ' Fields 0 to 20 are quoted text. Fields 21 to 30, which fill Fensima0 to
                ' Fensima9, are concatenated unquoted and without CStr; this relies on Option
                ' Strict Off to let & turn each value into text. The last two fields, PikaCode and
                ' PikaPass, are quoted again.
                BackCon.Execute("Insert Into Project " & _
                                      "(" & _
                                      "Ccode," & _
                                      "Pcode," & _
                                      "Pper," & _
                                      "Plog," & _
                                      "PapdPer1," & _
                                      "PapdPer2," & _
                                      "Pamoe," & _
                                      "Pika," & _
                                      "Ppar," & _
                                      "Podos," & _
                                      "Ptk," & _
                                      "Ppolh," & _
                                      "Aepon," & _
                                      "Aonoma," & _
                                      "Apatera," & _
                                      "Aodos," & _
                                      "Atk," & _
                                      "Apolh," & _
                                      "Amhtroo," & _
                                      "Aafm," & _
                                      "Faseis," & _
                                      "Fensima0," & _
                                      "Fensima1," & _
                                      "Fensima2," & _
                                      "Fensima3," & _
                                      "Fensima4," & _
                                      "Fensima5," & _
                                      "Fensima6," & _
                                      "Fensima7," & _
                                      "Fensima8," & _
                                      "Fensima9," & _
                                      "PikaCode," & _
                                      "PikaPass" & _
                                      ") " & _
                                      "Values " & _
                                      "(" & _
                                      "'" & EscSql(RstRslt(0).Fields(0).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(1).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(2).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(3).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(4).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(5).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(6).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(7).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(8).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(9).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(10).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(11).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(12).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(13).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(14).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(15).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(16).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(17).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(18).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(19).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(20).Value) & "'," & _
                                       RstRslt(0).Fields(21).Value & "," & _
                                       RstRslt(0).Fields(22).Value & "," & _
                                       RstRslt(0).Fields(23).Value & "," & _
                                       RstRslt(0).Fields(24).Value & "," & _
                                       RstRslt(0).Fields(25).Value & "," & _
                                       RstRslt(0).Fields(26).Value & "," & _
                                       RstRslt(0).Fields(27).Value & "," & _
                                       RstRslt(0).Fields(28).Value & "," & _
                                       RstRslt(0).Fields(29).Value & "," & _
                                       RstRslt(0).Fields(30).Value & ",'" & _
                                       EscSql(RstRslt(0).Fields(31).Value) & "','" & _
                                       EscSql(RstRslt(0).Fields(32).Value) & "')", , ADODB.CommandTypeEnum.adCmdText)
                RstRslt(0).MoveNext()
            Loop While Not RstRslt(0).EOF
        End If
        RstRslt(0).Close()

        ProgBar.Value = ProgBar.Value + 1
        Application.DoEvents()

        Lbl(1).Text = "Μεταφορά φάσεων οικοδομικών έργων...."
        Lbl(1).Refresh()

        ' Jobs is selected whole, with no Ccode filter, so every row of the source table is copied
        ' whatever the company code.
        RstRslt(0).Open("Select * From Jobs", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RstRslt(0).RecordCount > 0 Then
            Rowcnt = Rowcnt + RstRslt(0).RecordCount
            RstRslt(0).MoveFirst()
            Do
                ' Writes two text columns per row, Jcode and Jper, both quoted.
                BackCon.Execute("Insert Into Jobs " & _
                                      "(" & _
                                      "Jcode," & _
                                      "Jper" & _
                                      ") " & _
                                      "Values " & _
                                      "(" & _
                                      "'" & EscSql(RstRslt(0).Fields(0).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(1).Value) & "')", , ADODB.CommandTypeEnum.adCmdText)
                RstRslt(0).MoveNext()
            Loop While Not RstRslt(0).EOF
        End If
        RstRslt(0).Close()

        ProgBar.Value = ProgBar.Value + 1
        Application.DoEvents()

        Lbl(1).Text = "Μεταφορά τμημάτων κυλιομένων ωραρίων...."
        Lbl(1).Refresh()

        ' From here on, the query comes from CmpRows, which passes the company code as a
        ' parameter. The connection argument is left out because a Command source already carries
        ' its own connection, MisCon, and ADO runs it there. The keyset cursor is kept so that
        ' RecordCount is real.
        RstRslt(0).Open(CmpRows("Tmima"), , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RstRslt(0).RecordCount > 0 Then
            Rowcnt = Rowcnt + RstRslt(0).RecordCount
            RstRslt(0).MoveFirst()
            Do
                ' Writes twenty-two columns by position. Fields 3 to 6, 17, 18 and 21 are numeric
                ' and unquoted. Fields 0 to 2, 7 to 16, 19 and 20 are quoted text.
                BackCon.Execute("Insert Into Tmima " & _
                                      "(" & _
                                      "Ccode," & _
                                      "TmCod," & _
                                      "Tmper," & _
                                      "TmcDays," & _
                                      "TmeDays," & _
                                      "TmBard," & _
                                      "TmEpil," & _
                                      "TmaOra1," & _
                                      "TmaOra2," & _
                                      "TmaOra3," & _
                                      "TmaOra4," & _
                                      "TmaOra5," & _
                                      "TmeOra1," & _
                                      "TmeOra2," & _
                                      "TmeOra3," & _
                                      "TmeOra4," & _
                                      "TmeOra5," & _
                                      "TmAuto," & _
                                      "TmEnhm," & _
                                      "TmdCom," & _
                                      "TmdErg," & _
                                      "TmEnerg" & _
                                      ") " & _
                                      "Values " & _
                                      "(" & _
                                      "'" & EscSql(RstRslt(0).Fields(0).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(1).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(2).Value) & "'," & _
                                      CStr(RstRslt(0).Fields(3).Value) & "," & _
                                      CStr(RstRslt(0).Fields(4).Value) & "," & _
                                      CStr(RstRslt(0).Fields(5).Value) & "," & _
                                      CStr(RstRslt(0).Fields(6).Value) & ",'" & _
                                      EscSql(RstRslt(0).Fields(7).Value) & "','" & _
                                      EscSql(RstRslt(0).Fields(8).Value) & "','" & _
                                      EscSql(RstRslt(0).Fields(9).Value) & "','" & _
                                      EscSql(RstRslt(0).Fields(10).Value) & "','" & _
                                      EscSql(RstRslt(0).Fields(11).Value) & "','" & _
                                      EscSql(RstRslt(0).Fields(12).Value) & "','" & _
                                      EscSql(RstRslt(0).Fields(13).Value) & "','" & _
                                      EscSql(RstRslt(0).Fields(14).Value) & "','" & _
                                      EscSql(RstRslt(0).Fields(15).Value) & "','" & _
                                      EscSql(RstRslt(0).Fields(16).Value) & "'," & _
                                      CStr(RstRslt(0).Fields(17).Value) & "," & _
                                      CStr(RstRslt(0).Fields(18).Value) & ",'" & _
                                      EscSql(RstRslt(0).Fields(19).Value) & "','" & _
                                      EscSql(RstRslt(0).Fields(20).Value) & "'," & _
                                      CStr(RstRslt(0).Fields(21).Value) & ")", , ADODB.CommandTypeEnum.adCmdText)
                RstRslt(0).MoveNext()
            Loop While Not RstRslt(0).EOF
        End If
        RstRslt(0).Close()

        ProgBar.Value = ProgBar.Value + 1
        Application.DoEvents()

        Lbl(1).Text = "Μεταφορά details κυλιομένων ωραρίων...."
        Lbl(1).Refresh()

        ' Selects TmimaDet rows for the company in the same way, through a freshly built
        ' parameterised command.
        RstRslt(0).Open(CmpRows("TmimaDet"), , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RstRslt(0).RecordCount > 0 Then
            Rowcnt = Rowcnt + RstRslt(0).RecordCount
            RstRslt(0).MoveFirst()
            Do
                ' Only Fields(2), TmBardNo, goes in unquoted; the other three columns are text.
                BackCon.Execute("Insert Into TmimaDet " & _
                                      "(" & _
                                      "Ccode," & _
                                      "TmCod," & _
                                      "TmBardNo," & _
                                      "Ecode" & _
                                      ") " & _
                                      "Values " & _
                                      "(" & _
                                      "'" & EscSql(RstRslt(0).Fields(0).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(1).Value) & "'," & _
                                      CStr(RstRslt(0).Fields(2).Value) & ",'" & _
                                      EscSql(RstRslt(0).Fields(3).Value) & "')", , ADODB.CommandTypeEnum.adCmdText)
                RstRslt(0).MoveNext()
            Loop While Not RstRslt(0).EOF
        End If
        RstRslt(0).Close()

        ProgBar.Value = ProgBar.Value + 1
        Application.DoEvents()

        Lbl(1).Text = "Μεταφορά κυλιομένων ωραρίων...."
        Lbl(1).Refresh()

        ' Selects Kyliom1 rows for the company through CmpRows.
        RstRslt(0).Open(CmpRows("Kyliom1"), , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RstRslt(0).RecordCount > 0 Then
            Rowcnt = Rowcnt + RstRslt(0).RecordCount
            RstRslt(0).MoveFirst()
            Do
                ' All four columns, Kdate included, are written as quoted text, so the backup
                ' receives the text form of each source value.
                BackCon.Execute("Insert Into Kyliom1 " & _
                                      "(" & _
                                      "Ccode," & _
                                      "TmCod," & _
                                      "Kdate," & _
                                      "Kprg" & _
                                      ") " & _
                                      "Values " & _
                                      "(" & _
                                      "'" & EscSql(RstRslt(0).Fields(0).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(1).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(2).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(3).Value) & "')", , ADODB.CommandTypeEnum.adCmdText)
                RstRslt(0).MoveNext()
            Loop While Not RstRslt(0).EOF
        End If
        RstRslt(0).Close()

        ProgBar.Value = ProgBar.Value + 1
        Application.DoEvents()

        ' The status text is the same as for the Kyliom1 step, so the label does not change
        ' between these two steps; only the progress bar moves.
        Lbl(1).Text = "Μεταφορά κυλιομένων ωραρίων...."
        Lbl(1).Refresh()

        RstRslt(0).Open(CmpRows("Kyliom2"), , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RstRslt(0).RecordCount > 0 Then
            Rowcnt = Rowcnt + RstRslt(0).RecordCount
            RstRslt(0).MoveFirst()
            Do
                ' Kyear, from Fields(3), is the only numeric column. The twelve values Kprg01 to
                ' Kprg12 come from Fields(4) to Fields(15) as quoted text.
                BackCon.Execute("Insert Into Kyliom2 " & _
                                      "(" & _
                                      "Ccode," & _
                                      "TmCod," & _
                                      "Ecode," & _
                                      "Kyear," & _
                                      "Kprg01," & _
                                      "Kprg02," & _
                                      "Kprg03," & _
                                      "Kprg04," & _
                                      "Kprg05," & _
                                      "Kprg06," & _
                                      "Kprg07," & _
                                      "Kprg08," & _
                                      "Kprg09," & _
                                      "Kprg10," & _
                                      "Kprg11," & _
                                      "Kprg12" & _
                                      ") " & _
                                      "Values " & _
                                      "(" & _
                                      "'" & EscSql(RstRslt(0).Fields(0).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(1).Value) & "'," & _
                                      "'" & EscSql(RstRslt(0).Fields(2).Value) & "'," & _
                                        CStr(RstRslt(0).Fields(3).Value) & ",'" & _
                                      EscSql(RstRslt(0).Fields(4).Value) & "','" & _
                                      EscSql(RstRslt(0).Fields(5).Value) & "','" & _
                                      EscSql(RstRslt(0).Fields(6).Value) & "','" & _
                                      EscSql(RstRslt(0).Fields(7).Value) & "','" & _
                                      EscSql(RstRslt(0).Fields(8).Value) & "','" & _
                                      EscSql(RstRslt(0).Fields(9).Value) & "','" & _
                                      EscSql(RstRslt(0).Fields(10).Value) & "','" & _
                                      EscSql(RstRslt(0).Fields(11).Value) & "','" & _
                                      EscSql(RstRslt(0).Fields(12).Value) & "','" & _
                                      EscSql(RstRslt(0).Fields(13).Value) & "','" & _
                                      EscSql(RstRslt(0).Fields(14).Value) & "','" & _
                                      EscSql(RstRslt(0).Fields(15).Value) & "')", , ADODB.CommandTypeEnum.adCmdText)
                RstRslt(0).MoveNext()
            Loop While Not RstRslt(0).EOF
        End If
        RstRslt(0).Close()

        ' This is the ninth and last progress step of the method.
        ProgBar.Value = ProgBar.Value + 1
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Turns any field value into the contents of an SQL string literal. Concatenating with an
    ''' empty string converts the value to text, and each single quote is doubled, so it's becomes
    ''' it''s and stays inside the surrounding quotes. It adds no quotes of its own, so callers must
    ''' wrap the result in quotes.
    ''' </summary>
    Private Function EscSql(ByVal Value As Object) As String
        Return ("" & Value).Replace("'", "''")
    End Function

    ''' <summary>
    ''' The rows of Table that belong to the company in Ccode, as a command whose code goes in as
    ''' a parameter.
    ''' </summary>
    Private Function CmpRows(ByVal Table As String) As ADODB.Command
        ' A new Command is built on each call, so no parameter carries over from the previous
        ' table.
        CmpRows = New ADODB.Command
        ' Binding to MisCon runs the command against the same source database as the inline
        ' queries. It also lets Recordset.Open run the command without a connection argument of
        ' its own.
        CmpRows.ActiveConnection = MisCon
        ' Only the company code is a parameter. Table is spliced into the text, so it must be a
        ' plain table name, as the literal names passed by the four callers are.
        CmpRows.CommandText = "Select * From " & Table & " Where Ccode=?"
        ' A single input parameter of type adVarWChar, size 255, fills the one ? placeholder. The
        ' code is trimmed like the inline filters, so both kinds of query select the same company.
        ' No quote doubling is needed because the value never enters the SQL text.
        CmpRows.Parameters.Append(CmpRows.CreateParameter("Ccode", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, Trim(Ccode.Text)))
    End Function
End Class
