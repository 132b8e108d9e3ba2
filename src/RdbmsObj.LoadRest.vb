' Copies a fixed series of tables, one row at a time, from the database behind LoadCon into the
' tables of the same name behind MisCon. LoadRest works through the tables in a fixed order. For
' each table it opens the shared LoadRslt recordset, builds a literal INSERT statement from the
' current row's fields, runs it with MisCon.Execute and moves to the next row. Text values are
' quoted through SqlText, which doubles single quotes, and numeric values are written unquoted via
' CStr. The form-level RowNo counter, the Progbar progress bar and the Lbl label are reset for
' each table and report how far the copy has got.
Imports VB = Microsoft.VisualBasic

Partial Public Class RdbmsObj
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs every copy block in sequence, with no transaction and no error handling here. If an
    ''' Execute fails, the exception leaves the method at once: rows already inserted into MisCon
    ''' stay there, and LoadRslt is still open on the current table. Each block must close LoadRslt
    ''' before the next one opens it, because ADO will not open a recordset object that is already
    ''' open.
    ''' </summary>
    Private Sub LoadRest()
        ' RowNo counts the rows copied so far in the current table, and only the label uses it.
        ' Each block sets it back to zero so the count restarts for each table.
        RowNo = 0
        ' A keyset cursor is used because it reports a real RecordCount. A forward-only cursor
        ' would report -1, and the test below and the progress bar maximum both depend on that
        ' count. Read-only locking is enough, since LoadRslt is only read.
        LoadRslt.Open("Select * From Codes", LoadCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        ' An empty table skips the whole loop. This guard is what makes the Do...Loop Until safe:
        ' the body runs before EOF is first tested, so without the guard it would read fields of
        ' an empty recordset.
        If LoadRslt.RecordCount > 0 Then
            ' Value is cleared before Maximum is set, so the bar starts empty for this table
            ' whatever the previous table left in it.
            Progbar.Value = 0
            ' The loop body runs exactly RecordCount times and adds 1 per row, so Value ends
            ' exactly at Maximum and never passes it. The progress bar rejects any value above
            ' Maximum.
            Progbar.Maximum = LoadRslt.RecordCount
            ' Puts the cursor back on the first row before the copy starts.
            LoadRslt.MoveFirst()
            Do
                ' Each source field is matched to a target column by its position, not by its
                ' name. The target column list must therefore stay in the same order as the source
                ' table's columns. Both values are quoted text.
                MisCon.Execute("Insert Into Codes (Ccode,Cline) Values ('" & SqlText(LoadRslt.Fields(0).Value) & "','" & SqlText(LoadRslt.Fields(1).Value) & "')", , ADODB.CommandTypeEnum.adCmdText)
                ' The cursor moves before the counters are updated, so when the last row has been
                ' inserted, EOF is already true at the Loop Until test.
                LoadRslt.MoveNext()
                ' After the first row RowNo is 1, so the label shows rows already copied. For
                ' example, a 120-row table ends showing 120/120.
                RowNo = RowNo + 1
                ' RecordCount stays the table total after MoveNext, including once the cursor is
                ' at EOF, so the label's denominator does not change while the table is copied.
                Lbl.Text = "Μεταφορά πινάκων..." & RowNo & "/" & LoadRslt.RecordCount
                ' Refresh repaints the label right away, so the count updates on screen even
                ' between the DoEvents calls.
                Lbl.Refresh()
                Progbar.Value = Progbar.Value + 1
                ' Pending window messages are handled only every 50th row. This keeps the form
                ' responsive without paying for DoEvents on every row. Progbar.Value equals RowNo
                ' here, so the test fires after rows 50, 100 and so on.
                If Progbar.Value Mod 50 = 0 Then Application.DoEvents()
            Loop Until LoadRslt.EOF
        End If
        ' The recordset must be closed before the next block reopens LoadRslt on another table.
        LoadRslt.Close()

        RowNo = 0
        LoadRslt.Open("Select * From Ika", LoadCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            Progbar.Value = 0
            Progbar.Maximum = LoadRslt.RecordCount
            LoadRslt.MoveFirst()
            Do
                ' The nine Ika fields, 0 to 8, go in their own order into nine text columns, all
                ' quoted.
                MisCon.Execute("Insert Into Ika (Icode,Iper,Iaddr,Ipolh,Itk,Ithl1,Ithl2,Iname1,Iname2) Values ('" & SqlText(LoadRslt.Fields(0).Value) & "','" & SqlText(LoadRslt.Fields(1).Value) & "','" & SqlText(LoadRslt.Fields(2).Value) & "','" & SqlText(LoadRslt.Fields(3).Value) & "','" & SqlText(LoadRslt.Fields(4).Value) & "','" & SqlText(LoadRslt.Fields(5).Value) & "','" & SqlText(LoadRslt.Fields(6).Value) & "','" & SqlText(LoadRslt.Fields(7).Value) & "','" & SqlText(LoadRslt.Fields(8).Value) & "')", , ADODB.CommandTypeEnum.adCmdText)
                LoadRslt.MoveNext()
                RowNo = RowNo + 1
                Lbl.Text = "Μεταφορά υποκαταστημάτων ΙΚΑ..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                Progbar.Value = Progbar.Value + 1
                If Progbar.Value Mod 50 = 0 Then Application.DoEvents()
            Loop Until LoadRslt.EOF
        End If
        LoadRslt.Close()

        RowNo = 0
        LoadRslt.Open("Select * From IkaSpec", LoadCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            Progbar.Value = 0
            Progbar.Maximum = LoadRslt.RecordCount
            LoadRslt.MoveFirst()
            Do
                ' All three IkaSpec values are inserted as quoted text.
                MisCon.Execute("Insert Into IkaSpec (EidAsf,Opaket,Npaket) Values ('" & SqlText(LoadRslt.Fields(0).Value) & "','" & SqlText(LoadRslt.Fields(1).Value) & "','" & SqlText(LoadRslt.Fields(2).Value) & "')", , ADODB.CommandTypeEnum.adCmdText)
                LoadRslt.MoveNext()
                RowNo = RowNo + 1
                Lbl.Text = "Μεταφορά ειδικών ασφαλίσεων..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                Progbar.Value = Progbar.Value + 1
                If Progbar.Value Mod 50 = 0 Then Application.DoEvents()
            Loop Until LoadRslt.EOF
        End If
        LoadRslt.Close()

        RowNo = 0
        LoadRslt.Open("Select * From Kad", LoadCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            Progbar.Value = 0
            Progbar.Maximum = LoadRslt.RecordCount
            LoadRslt.MoveFirst()
            Do
                ' From here to KadEidRel the blocks differ only in table, column list and DoEvents
                ' interval, which is 100 rows for the three Kad blocks.
                MisCon.Execute("Insert Into Kad (Kadcode,KadPer) Values ('" & SqlText(LoadRslt.Fields(0).Value) & "','" & SqlText(LoadRslt.Fields(1).Value) & "')", , ADODB.CommandTypeEnum.adCmdText)
                LoadRslt.MoveNext()
                RowNo = RowNo + 1
                Lbl.Text = "Μεταφορά K.Α.Δ...." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                Progbar.Value = Progbar.Value + 1
                If Progbar.Value Mod 100 = 0 Then Application.DoEvents()
            Loop Until LoadRslt.EOF
        End If
        LoadRslt.Close()

        RowNo = 0
        LoadRslt.Open("Select * From KadEfor", LoadCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            Progbar.Value = 0
            Progbar.Maximum = LoadRslt.RecordCount
            LoadRslt.MoveFirst()
            Do
                ' Fields 1 and 2 go to KadPer1 and KadPer2 in that order.
                MisCon.Execute("Insert Into KadEfor (Kadcode,KadPer1,KadPer2) Values ('" & SqlText(LoadRslt.Fields(0).Value) & "','" & SqlText(LoadRslt.Fields(1).Value) & "','" & SqlText(LoadRslt.Fields(2).Value) & "')", , ADODB.CommandTypeEnum.adCmdText)
                LoadRslt.MoveNext()
                RowNo = RowNo + 1
                Lbl.Text = "Μεταφορά K.Α.Δ. ΤΑΞΙΣ..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                Progbar.Value = Progbar.Value + 1
                If Progbar.Value Mod 100 = 0 Then Application.DoEvents()
            Loop Until LoadRslt.EOF
        End If
        LoadRslt.Close()

        RowNo = 0
        LoadRslt.Open("Select * From KadEid", LoadCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            Progbar.Value = 0
            Progbar.Maximum = LoadRslt.RecordCount
            LoadRslt.MoveFirst()
            Do
                ' Same two-column text copy as Kad, into the KadEid columns.
                MisCon.Execute("Insert Into KadEid (Eidcode,EidPer) Values ('" & SqlText(LoadRslt.Fields(0).Value) & "','" & SqlText(LoadRslt.Fields(1).Value) & "')", , ADODB.CommandTypeEnum.adCmdText)
                LoadRslt.MoveNext()
                RowNo = RowNo + 1
                Lbl.Text = "Μεταφορά ειδικοτήτων..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                Progbar.Value = Progbar.Value + 1
                If Progbar.Value Mod 100 = 0 Then Application.DoEvents()
            Loop Until LoadRslt.EOF
        End If
        LoadRslt.Close()

        RowNo = 0
        LoadRslt.Open("Select * From KadEidRel", LoadCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            Progbar.Value = 0
            Progbar.Maximum = LoadRslt.RecordCount
            LoadRslt.MoveFirst()
            Do
                ' The closing quote of the Paketo value comes after a space, so each Paketo is
                ' written with one space after it. For example, a source value P is sent as 'P '.
                MisCon.Execute("Insert Into KadEidRel (Kadcode,Eidcode,Paketo) Values ('" & SqlText(LoadRslt.Fields(0).Value) & "','" & SqlText(LoadRslt.Fields(1).Value) & "','" & SqlText(LoadRslt.Fields(2).Value) & " ')", , ADODB.CommandTypeEnum.adCmdText)
                LoadRslt.MoveNext()
                RowNo = RowNo + 1
                Lbl.Text = "Μεταφορά K.Α.Δ.-Ειδικοτήτων..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                Progbar.Value = Progbar.Value + 1
                ' This block yields only every 500th row.
                If Progbar.Value Mod 500 = 0 Then Application.DoEvents()
            Loop Until LoadRslt.EOF
        End If
        LoadRslt.Close()

        RowNo = 0
        LoadRslt.Open("Select * From Params", LoadCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            Progbar.Value = 0
            Progbar.Maximum = LoadRslt.RecordCount
            LoadRslt.MoveFirst()
            Do
                ' Params is copied column by column with an explicit, non-sequential field
                ' mapping. Etos and Klimaka1-5 take fields 0-5, and Klimaka6-10 take fields 100,
                ' 101, 102, 106 and 107. KlimSyn1-5 take fields 6-10, and KlimSyn6-10 take fields
                ' 103, 104, 105, 108 and 109. Fields 11-29 then fill PosFor through LockMon, with
                ' fields 91-93 placed as EEE4-6. ApalFor takes 60, and EEEmon through Yper3 take
                ' 94-99. These values are unquoted numbers, so a change to the column list must
                ' keep this index list in the same order.
                Sql = "Insert Into Params (Etos,Klimaka1,Klimaka2,Klimaka3,Klimaka4,Klimaka5,Klimaka6,Klimaka7,Klimaka8,Klimaka9," & _
                "Klimaka10,KlimSyn1,KlimSyn2,KlimSyn3,KlimSyn4,KlimSyn5,KlimSyn6,KlimSyn7,KlimSyn8,KlimSyn9,KlimSyn10,PosFor,PosEkp,HmAxia,HmPos,EEE1,EEE2,EEE3,EEE4,EEE5," & _
                "EEE6,RedEis,RedMisth,RedEtos,XarPos1,XarPos2,XarPos3,Tekna1,Tekna2,Tekna3,Tekna4,LockEtos,LockMon,ApalFor,EEEmon,Klashmon," & _
                "Yper0,Yper1,Yper2,Yper3," & _
                "Klash01,Klash02,Klash03,Klash04,Klash05,Klash06,Klash07,Klash08,Klash09,Klash10," & _
                "Klash11,Klash12,Klash13,Klash14,Klash15,Klash16,Klash17,Klash18,Klash19,Klash20," & _
                "Klash21,Klash22,Klash23,Klash24,Klash25,Klash26,Klash27,Klash28,Klash29,Klash30," & _
                "Klash31,Klash32,Klash33,Klash34,Klash35,Klash36,Klash37,Klash38,Klash39,Klash40," & _
                "Klash41,Klash42,Klash43,Klash44,Klash45,Klash46,Klash47,Klash48,Klash49,Klash50," & _
                "Klash51,Klash52,Klash53,Klash54,Klash55,Klash56,Klash57,Klash58,Klash59,Klash60," & _
                "ApalFor1,ApalFor2,ApalFor3," & _
                "ApalPos,ApalPos1,ApalPos2,ApalPos3," & _
                "EEE7,EEE8,EEE9,EEE10,EEE11,EEE12," & _
                "ExodLekt,Smtp,Uemail,Usr,Pws,Port,Asfal) Values(" _
                & CStr(LoadRslt.Fields(0).Value) & ", " & CStr(LoadRslt.Fields(1).Value) & ", " & CStr(LoadRslt.Fields(2).Value) & ", " & CStr(LoadRslt.Fields(3).Value) & ", " & CStr(LoadRslt.Fields(4).Value) & ", " & CStr(LoadRslt.Fields(5).Value) & ", " & _
                CStr(LoadRslt.Fields(100).Value) & ", " & CStr(LoadRslt.Fields(101).Value) & ", " & CStr(LoadRslt.Fields(102).Value) & ", " & CStr(LoadRslt.Fields(106).Value) & ", " & CStr(LoadRslt.Fields(107).Value) & ", " & CStr(LoadRslt.Fields(6).Value) & ", " & _
                CStr(LoadRslt.Fields(7).Value) & ", " & CStr(LoadRslt.Fields(8).Value) & ", " & CStr(LoadRslt.Fields(9).Value) & ", " & CStr(LoadRslt.Fields(10).Value) & ", " & CStr(LoadRslt.Fields(103).Value) & ", " & CStr(LoadRslt.Fields(104).Value) & ", " & _
                CStr(LoadRslt.Fields(105).Value) & ", " & CStr(LoadRslt.Fields(108).Value) & ", " & CStr(LoadRslt.Fields(109).Value) & ", " & CStr(LoadRslt.Fields(11).Value) & ", " & CStr(LoadRslt.Fields(12).Value) & ", " & CStr(LoadRslt.Fields(13).Value) & ", " & _
                CStr(LoadRslt.Fields(14).Value) & ", " & CStr(LoadRslt.Fields(15).Value) & ", " & CStr(LoadRslt.Fields(16).Value) & ", " & CStr(LoadRslt.Fields(17).Value) & ", " & CStr(LoadRslt.Fields(91).Value) & ", " & CStr(LoadRslt.Fields(92).Value) & ", " & _
                CStr(LoadRslt.Fields(93).Value) & ", " & CStr(LoadRslt.Fields(18).Value) & ", " & CStr(LoadRslt.Fields(19).Value) & ", " & Trim(LoadRslt.Fields(20).Value) & ", " & CStr(LoadRslt.Fields(21).Value) & ", " & CStr(LoadRslt.Fields(22).Value) & ", " & _
                CStr(LoadRslt.Fields(23).Value) & ", " & CStr(LoadRslt.Fields(24).Value) & ", " & CStr(LoadRslt.Fields(25).Value) & ", " & CStr(LoadRslt.Fields(26).Value) & ", " & CStr(LoadRslt.Fields(27).Value) & ", " & Trim(LoadRslt.Fields(28).Value) & ", " & _
                CStr(LoadRslt.Fields(29).Value) & ", " & CStr(LoadRslt.Fields(60).Value) & ", " & CStr(LoadRslt.Fields(94).Value) & ", " & CStr(LoadRslt.Fields(95).Value) & ", " & CStr(LoadRslt.Fields(96).Value) & ", " & CStr(LoadRslt.Fields(97).Value) & ", " & _
                CStr(LoadRslt.Fields(98).Value) & ", " & CStr(LoadRslt.Fields(99).Value)
                ' The first loop adds fields 30 to 59, which are thirty values for Klash01 to
                ' Klash30. Field 60 is skipped here because it was already used for ApalFor.
                For I = 0 To 29
                    Sql = Sql & ", " & CStr(LoadRslt.Fields(30 + I).Value)
                Next I
                ' The second loop adds fields 61 to 90 for Klash31 to Klash60. Each entry carries
                ' its own leading comma, because the statement so far ends without one.
                For I = 0 To 29
                    Sql = Sql & ", " & CStr(LoadRslt.Fields(61 + I).Value)
                Next I

                ' Fields 110 to 122 fill ApalFor1 through EEE12 as numbers. Fields 123 to 127 and
                ' 129 are quoted text, while field 128, for Port, stays unquoted. Field 129 ends
                ' the list, so the source row must have at least 130 fields.
                Sql = Sql & ", " & CStr(LoadRslt.Fields(110).Value) & ", " & CStr(LoadRslt.Fields(111).Value) & ", " & CStr(LoadRslt.Fields(112).Value) & ", " & CStr(LoadRslt.Fields(113).Value) & ", " & CStr(LoadRslt.Fields(114).Value) & ", " & CStr(LoadRslt.Fields(115).Value) & ", " & _
                CStr(LoadRslt.Fields(116).Value) & ", " & CStr(LoadRslt.Fields(117).Value) & ", " & CStr(LoadRslt.Fields(118).Value) & ", " & CStr(LoadRslt.Fields(119).Value) & ", " & CStr(LoadRslt.Fields(120).Value) & ", " & CStr(LoadRslt.Fields(121).Value) & ", " & _
                CStr(LoadRslt.Fields(122).Value) & ",'" & SqlText(LoadRslt.Fields(123).Value) & "','" & SqlText(LoadRslt.Fields(124).Value) & "','" & SqlText(LoadRslt.Fields(125).Value) & "','" & SqlText(LoadRslt.Fields(126).Value) & "','" & SqlText(LoadRslt.Fields(127).Value) & "'," & _
                CStr(LoadRslt.Fields(128).Value) & ",'" & SqlText(LoadRslt.Fields(129).Value) & "')"

                ' The whole Params row is sent as one statement. Fields 20 and 28 were passed
                ' through Trim instead of CStr, so surrounding spaces are dropped: " 5 " is
                ' written as 5.
                MisCon.Execute(Sql, , ADODB.CommandTypeEnum.adCmdText)

                LoadRslt.MoveNext()

                RowNo = RowNo + 1
                Lbl.Text = "Μεταφορά παραμέτρων..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                ' Unlike most blocks, this loop never calls DoEvents, so the window only repaints
                ' the label until the table is done.
                Progbar.Value = Progbar.Value + 1
            Loop Until LoadRslt.EOF
        End If
        LoadRslt.Close()

        RowNo = 0
        LoadRslt.Open("Select * From Symb", LoadCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            Progbar.Value = 0
            Progbar.Maximum = LoadRslt.RecordCount
            LoadRslt.MoveFirst()
            Do
                ' Setos, Smon and Swelberex are numbers, and Sver is taken from field 37, the last
                ' source field, placed before the Sepid columns. The statement so far ends with a
                ' comma, ready for the Sepid values.
                Sql = "Insert Into Symb (Scode,Spin,Setos,Smon,Sper,Stype,Swelberex,Sver,Sepid01,Sepid02,Sepid03,Sepid04,Sepid05,Sepid06,Sepid07,Sepid08,Sepid09,Sepid10,Sepid11,Sepid12,Sepid13,Sepid14,Sepid15,Sepid16,Sepid17,Sepid18,Sepid19,Sepid20,Sepid21,Sepid22,Sepid23,Sepid24,Sepid25,Sepid26,Sepid27,Sepid28,Sepid29,Sepid30) Values ('" & SqlText(LoadRslt.Fields(0).Value) & "','" & SqlText(LoadRslt.Fields(1).Value) & "'," & CStr(LoadRslt.Fields(2).Value) & "," & CStr(LoadRslt.Fields(3).Value) & ",'" & SqlText(LoadRslt.Fields(4).Value) & "','" & SqlText(LoadRslt.Fields(5).Value) & "'," & CStr(LoadRslt.Fields(6).Value) & "," & CStr(LoadRslt.Fields(37).Value) & ","
                ' Fields 7 to 36 fill Sepid01 to Sepid30. Each is quoted and followed by a comma,
                ' so the list ends with one comma too many.
                For I = 0 To 29
                    Sql = Sql & "'" & SqlText(LoadRslt.Fields(7 + I).Value) & "',"
                Next I
                ' Removes that final comma and closes the value list. For example, ...,'x',
                ' becomes ...,'x').
                Sql = VB.Left(Sql, Len(Sql) - 1) & ")"
                MisCon.Execute(Sql, , ADODB.CommandTypeEnum.adCmdText)
                LoadRslt.MoveNext()
                RowNo = RowNo + 1
                Lbl.Text = "Μεταφορά τίτλων συμβάσεων..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                Progbar.Value = Progbar.Value + 1
                ' This block yields every 250th row.
                If Progbar.Value Mod 250 = 0 Then Application.DoEvents()
            Loop Until LoadRslt.EOF
        End If
        LoadRslt.Close()

        RowNo = 0
        LoadRslt.Open("Select * From SymbRst", LoadCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            Progbar.Value = 0
            Progbar.Maximum = LoadRslt.RecordCount
            LoadRslt.MoveFirst()
            Do
                ' Scode and Spin are quoted text. Setos, Smon and the thirty Saxia values, fields
                ' 2 to 33, are unquoted numbers, so the source row must have at least 34 fields.
                MisCon.Execute("Insert Into SymbRst (Scode,Spin,Setos,Smon,Saxia01,Saxia02,Saxia03,Saxia04,Saxia05,Saxia06,Saxia07,Saxia08,Saxia09,Saxia10,Saxia11,Saxia12,Saxia13,Saxia14,Saxia15,Saxia16,Saxia17,Saxia18,Saxia19,Saxia20,Saxia21,Saxia22,Saxia23,Saxia24,Saxia25,Saxia26,Saxia27,Saxia28,Saxia29,Saxia30) Values ('" & SqlText(LoadRslt.Fields(0).Value) & "','" & SqlText(LoadRslt.Fields(1).Value) & "'," & CStr(LoadRslt.Fields(2).Value) & "," & CStr(LoadRslt.Fields(3).Value) & "," & CStr(LoadRslt.Fields(4).Value) & "," & CStr(LoadRslt.Fields(5).Value) & "," & CStr(LoadRslt.Fields(6).Value) & "," & CStr(LoadRslt.Fields(7).Value) & "," & CStr(LoadRslt.Fields(8).Value) & "," & CStr(LoadRslt.Fields(9).Value) & "," & CStr(LoadRslt.Fields(10).Value) & "," & CStr(LoadRslt.Fields(11).Value) & "," & CStr(LoadRslt.Fields(12).Value) & "," & CStr(LoadRslt.Fields(13).Value) & "," & CStr(LoadRslt.Fields(14).Value) & "," & CStr(LoadRslt.Fields(15).Value) & "," & CStr(LoadRslt.Fields(16).Value) & "," & CStr(LoadRslt.Fields(17).Value) & "," & CStr(LoadRslt.Fields(18).Value) & "," & CStr(LoadRslt.Fields(19).Value) & "," & CStr(LoadRslt.Fields(20).Value) & "," & CStr(LoadRslt.Fields(21).Value) & "," & CStr(LoadRslt.Fields(22).Value) & "," & CStr(LoadRslt.Fields(23).Value) & "," & CStr(LoadRslt.Fields(24).Value) & "," & CStr(LoadRslt.Fields(25).Value) & "," & CStr(LoadRslt.Fields(26).Value) & "," & CStr(LoadRslt.Fields(27).Value) & "," & CStr(LoadRslt.Fields(28).Value) & "," & CStr(LoadRslt.Fields(29).Value) & "," & CStr(LoadRslt.Fields(30).Value) & "," & CStr(LoadRslt.Fields(31).Value) & "," & CStr(LoadRslt.Fields(32).Value) & "," & CStr(LoadRslt.Fields(33).Value) & ")", , ADODB.CommandTypeEnum.adCmdText)
                LoadRslt.MoveNext()
                RowNo = RowNo + 1
                Lbl.Text = "Μεταφορά συμβάσεων..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                Progbar.Value = Progbar.Value + 1
                If Progbar.Value Mod 500 = 0 Then Application.DoEvents()
            Loop Until LoadRslt.EOF
        End If
        LoadRslt.Close()

        RowNo = 0
        LoadRslt.Open("Select * From Tam", LoadCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            Progbar.Value = 0
            Progbar.Maximum = LoadRslt.RecordCount
            LoadRslt.MoveFirst()
            Do
                ' Text and numeric columns alternate here: fields 0, 1, 5, 7, 12 and 14 are
                ' quoted, and the rest are unquoted numbers. Field 14 goes through CStr before
                ' quoting, so it must hold a value that CStr can convert.
                MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf,KrKae,KrCode,Dpaket) Values ('" & SqlText(LoadRslt.Fields(0).Value) & "','" & SqlText(LoadRslt.Fields(1).Value) & "'," & CStr(LoadRslt.Fields(2).Value) & "," & CStr(LoadRslt.Fields(3).Value) & "," & CStr(LoadRslt.Fields(4).Value) & ",'" & SqlText(LoadRslt.Fields(5).Value) & "'," & CStr(LoadRslt.Fields(6).Value) & ",'" & SqlText(LoadRslt.Fields(7).Value) & "'," & CStr(LoadRslt.Fields(8).Value) & "," & CStr(LoadRslt.Fields(9).Value) & "," & CStr(LoadRslt.Fields(10).Value) & "," & CStr(LoadRslt.Fields(11).Value) & ",'" & SqlText(LoadRslt.Fields(12).Value) & "'," & CStr(LoadRslt.Fields(13).Value) & ",'" & SqlText(CStr(LoadRslt.Fields(14).Value)) & "')", , ADODB.CommandTypeEnum.adCmdText)
                LoadRslt.MoveNext()
                RowNo = RowNo + 1
                Lbl.Text = "Μεταφορά ταμείων..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                Progbar.Value = Progbar.Value + 1
                If Progbar.Value Mod 50 = 0 Then Application.DoEvents()
            Loop Until LoadRslt.EOF
        End If
        LoadRslt.Close()

        RowNo = 0
        LoadRslt.Open("Select * From TamIst", LoadCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            Progbar.Value = 0
            Progbar.Maximum = LoadRslt.RecordCount
            LoadRslt.MoveFirst()
            Do
                ' Only Icode is quoted. Fields 1 and 2 are joined with the & operator and not
                ' CStr, and fields 3 to 18 follow as unquoted numbers.
                MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & SqlText(LoadRslt.Fields(0).Value) & "'," & LoadRslt.Fields(1).Value & "," & LoadRslt.Fields(2).Value & "," & CStr(LoadRslt.Fields(3).Value) & "," & CStr(LoadRslt.Fields(4).Value) & "," & CStr(LoadRslt.Fields(5).Value) & "," & CStr(LoadRslt.Fields(6).Value) & "," & CStr(LoadRslt.Fields(7).Value) & "," & CStr(LoadRslt.Fields(8).Value) & "," & CStr(LoadRslt.Fields(9).Value) & "," & CStr(LoadRslt.Fields(10).Value) & "," & CStr(LoadRslt.Fields(11).Value) & "," & CStr(LoadRslt.Fields(12).Value) & "," & CStr(LoadRslt.Fields(13).Value) & "," & CStr(LoadRslt.Fields(14).Value) & "," & CStr(LoadRslt.Fields(15).Value) & "," & CStr(LoadRslt.Fields(16).Value) & "," & CStr(LoadRslt.Fields(17).Value) & "," & CStr(LoadRslt.Fields(18).Value) & ")", , ADODB.CommandTypeEnum.adCmdText)
                LoadRslt.MoveNext()
                RowNo = RowNo + 1
                Lbl.Text = "Μεταφορά ταμείων..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                Progbar.Value = Progbar.Value + 1
                If Progbar.Value Mod 50 = 0 Then Application.DoEvents()
            Loop Until LoadRslt.EOF
        End If
        LoadRslt.Close()

        RowNo = 0
        LoadRslt.Open("Select * From Trap", LoadCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            Progbar.Value = 0
            Progbar.Maximum = LoadRslt.RecordCount
            LoadRslt.MoveFirst()
            Do
                ' The source field order differs from the target here. Fields 4 to 13 fill Tline11
                ' to Tline52, field 3 fills Tdec after them, and fields 14 to 17 follow. TaaNo
                ' takes field 2, and the last value, TkryptExe, is quoted text.
                MisCon.Execute("Insert Into Trap (Tcode,Tfile,TaaNo,Tline11,Tline12,Tline21,Tline22,Tline31,Tline32,Tline41,Tline42,Tline51,Tline52,Tdec,Ttab,Twin,Tadd,TkryptExe) Values ('" & SqlText(LoadRslt.Fields(0).Value) & "','" & SqlText(LoadRslt.Fields(1).Value) & "'," & CStr(LoadRslt.Fields(2).Value) & ",'" & SqlText(LoadRslt.Fields(4).Value) & "','" & SqlText(LoadRslt.Fields(5).Value) & "','" & SqlText(LoadRslt.Fields(6).Value) & "','" & SqlText(LoadRslt.Fields(7).Value) & "','" & SqlText(LoadRslt.Fields(8).Value) & "','" & SqlText(LoadRslt.Fields(9).Value) & "','" & SqlText(LoadRslt.Fields(10).Value) & "','" & SqlText(LoadRslt.Fields(11).Value) & "','" & SqlText(LoadRslt.Fields(12).Value) & "','" & SqlText(LoadRslt.Fields(13).Value) & "'," & CStr(LoadRslt.Fields(3).Value) & "," & CStr(LoadRslt.Fields(14).Value) & "," & CStr(LoadRslt.Fields(15).Value) & "," & CStr(LoadRslt.Fields(16).Value) & ",'" & SqlText(LoadRslt.Fields(17).Value) & "')", , ADODB.CommandTypeEnum.adCmdText)
                LoadRslt.MoveNext()
                RowNo = RowNo + 1
                Lbl.Text = "Μεταφορά τραπεζών..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                ' The Trap, Trap1 and Jobs loops do not call DoEvents.
                Progbar.Value = Progbar.Value + 1
            Loop Until LoadRslt.EOF
        End If
        LoadRslt.Close()

        RowNo = 0
        LoadRslt.Open("Select * From Trap1", LoadCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            Progbar.Value = 0
            Progbar.Maximum = LoadRslt.RecordCount
            LoadRslt.MoveFirst()
            Do
                ' The five Tline columns here take quoted fields 1 to 5 of Trap1.
                MisCon.Execute("Insert Into Trap1 (Tcode,Tline13,Tline23,Tline33,Tline43,Tline53) Values ('" & SqlText(LoadRslt.Fields(0).Value) & "','" & SqlText(LoadRslt.Fields(1).Value) & "','" & SqlText(LoadRslt.Fields(2).Value) & "','" & SqlText(LoadRslt.Fields(3).Value) & "','" & SqlText(LoadRslt.Fields(4).Value) & "','" & SqlText(LoadRslt.Fields(5).Value) & "')", , ADODB.CommandTypeEnum.adCmdText)
                LoadRslt.MoveNext()
                RowNo = RowNo + 1
                Lbl.Text = "Μεταφορά τραπεζών..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                Progbar.Value = Progbar.Value + 1
            Loop Until LoadRslt.EOF
        End If
        LoadRslt.Close()

        RowNo = 0
        LoadRslt.Open("Select * From Jobs", LoadCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            Progbar.Value = 0
            Progbar.Maximum = LoadRslt.RecordCount
            LoadRslt.MoveFirst()
            Do
                ' A two-column text copy, like Codes.
                MisCon.Execute("Insert Into Jobs (Jcode,Jper) Values ('" & SqlText(LoadRslt.Fields(0).Value) & "','" & SqlText(LoadRslt.Fields(1).Value) & "')", , ADODB.CommandTypeEnum.adCmdText)
                LoadRslt.MoveNext()
                RowNo = RowNo + 1
                Lbl.Text = "Μεταφορά οικοδομικών φάσεων..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                Progbar.Value = Progbar.Value + 1
            Loop Until LoadRslt.EOF
        End If
        LoadRslt.Close()

        RowNo = 0
        LoadRslt.Open("Select * From Hmerol", LoadCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            Progbar.Value = 0
            Progbar.Maximum = LoadRslt.RecordCount
            LoadRslt.MoveFirst()
            Do
                ' All four Hmerol values, including Hdate, are sent as quoted text, so a date is
                ' written in its default string form.
                MisCon.Execute("Insert Into Hmerol (Hdate,Hetos,Ccode,Hsxol) Values ('" & SqlText(LoadRslt.Fields(0).Value) & "','" & SqlText(LoadRslt.Fields(1).Value) & "','" & SqlText(LoadRslt.Fields(2).Value) & "','" & SqlText(LoadRslt.Fields(3).Value) & "')", , ADODB.CommandTypeEnum.adCmdText)
                LoadRslt.MoveNext()
                RowNo = RowNo + 1
                Lbl.Text = "Μεταφορά ημερολογίου..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                Progbar.Value = Progbar.Value + 1
                If Progbar.Value Mod 50 = 0 Then Application.DoEvents()
            Loop Until LoadRslt.EOF
        End If
        LoadRslt.Close()

        ' This block has no loop and does not touch RowNo or the progress bar. A freshly opened
        ' recordset with rows is positioned on its first row, so only that row is copied.
        LoadRslt.Open("Select * From GenParam", LoadCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        ' Only EsoAppl and DbVer come from the source. PrSerNo takes the last five characters of
        ' Appl.SerialNo, or the whole value if it is shorter than five.
        If LoadRslt.RecordCount > 0 Then MisCon.Execute("Insert Into GenParam (EsoAppl,DbVer,PrSerNo) Values ('" & SqlText(LoadRslt.Fields(0).Value) & "','" & SqlText(LoadRslt.Fields(1).Value) & "','" & SqlText(VB.Right(Appl.SerialNo, 5)) & "')", , ADODB.CommandTypeEnum.adCmdText)
        LoadRslt.Close()

        RowNo = 0
        LoadRslt.Open("Select * From MisEso", LoadCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            Progbar.Value = 0
            Progbar.Maximum = LoadRslt.RecordCount
            LoadRslt.MoveFirst()
            Do
                ' All six MisEso values are copied as quoted text.
                MisCon.Execute("Insert Into MisEso (Ccode1,Ccode2,Pcode,ParCod,MisYpo,EsoYpo) Values ('" & SqlText(LoadRslt.Fields(0).Value) & "','" & SqlText(LoadRslt.Fields(1).Value) & "','" & SqlText(LoadRslt.Fields(2).Value) & "','" & SqlText(LoadRslt.Fields(3).Value) & "','" & SqlText(LoadRslt.Fields(4).Value) & "','" & SqlText(LoadRslt.Fields(5).Value) & "')", , ADODB.CommandTypeEnum.adCmdText)
                LoadRslt.MoveNext()
                RowNo = RowNo + 1
                Lbl.Text = "Μεταφορά συνδέσεων..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                Progbar.Value = Progbar.Value + 1
                If Progbar.Value Mod 50 = 0 Then Application.DoEvents()
            Loop Until LoadRslt.EOF
        End If
        LoadRslt.Close()

        RowNo = 0
        LoadRslt.Open("Select * From Ypoxr", LoadCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            Progbar.Value = 0
            Progbar.Maximum = LoadRslt.RecordCount
            LoadRslt.MoveFirst()
            Do
                ' Ytekna, YeidApod, the twelve Yposo values, YeidApod2, YxoraNo, Yfmy and
                ' YeidApod3 are unquoted numbers. Ccode, Yafm, Yepon, Yamka and YxoraStr are
                ' quoted text.
                MisCon.Execute("Insert Into Ypoxr (Ccode,Yafm,Yepon,Ytekna,Yamka,YeidApod,Yposo,Yposo2,Yposo3,Yposo4,Yposo5,Yposo6,Yposo7,Yposo8,Yposo9,Yposo10,Yposo11,Yposo12,YeidApod2,YxoraNo,YxoraStr,Yfmy,YeidApod3) Values ('" & SqlText(LoadRslt.Fields(0).Value) & "','" & SqlText(LoadRslt.Fields(1).Value) & "','" & SqlText(LoadRslt.Fields(2).Value) & "'," & CStr(LoadRslt.Fields(3).Value) & ",'" & SqlText(LoadRslt.Fields(4).Value) & "'," & CStr(LoadRslt.Fields(5).Value) & "," & CStr(LoadRslt.Fields(6).Value) & "," & CStr(LoadRslt.Fields(7).Value) & "," & CStr(LoadRslt.Fields(8).Value) & "," & CStr(LoadRslt.Fields(9).Value) & "," & CStr(LoadRslt.Fields(10).Value) & "," & CStr(LoadRslt.Fields(11).Value) & "," & CStr(LoadRslt.Fields(12).Value) & "," & CStr(LoadRslt.Fields(13).Value) & "," & CStr(LoadRslt.Fields(14).Value) & "," & CStr(LoadRslt.Fields(15).Value) & "," & CStr(LoadRslt.Fields(16).Value) & "," & CStr(LoadRslt.Fields(17).Value) & "," & CStr(LoadRslt.Fields(18).Value) & "," & CStr(LoadRslt.Fields(19).Value) & ",'" & SqlText(LoadRslt.Fields(20).Value) & "'," & CStr(LoadRslt.Fields(21).Value) & "," & CStr(LoadRslt.Fields(22).Value) & ")", , ADODB.CommandTypeEnum.adCmdText)
                LoadRslt.MoveNext()
                RowNo = RowNo + 1
                Lbl.Text = "Μεταφορά υπόχρεων..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                Progbar.Value = Progbar.Value + 1
                If Progbar.Value Mod 50 = 0 Then Application.DoEvents()
            Loop Until LoadRslt.EOF
        End If
        LoadRslt.Close()

        RowNo = 0
        LoadRslt.Open("Select * From IkaPak", LoadCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If LoadRslt.RecordCount > 0 Then
            Progbar.Value = 0
            Progbar.Maximum = LoadRslt.RecordCount
            LoadRslt.MoveFirst()
            Do
                ' IkaPak is the last table copied, with both of its columns as quoted text.
                MisCon.Execute("Insert Into IkaPak (FullPak,DecPak) Values ('" & SqlText(LoadRslt.Fields(0).Value) & "','" & SqlText(LoadRslt.Fields(1).Value) & "')", , ADODB.CommandTypeEnum.adCmdText)
                LoadRslt.MoveNext()
                RowNo = RowNo + 1
                Lbl.Text = "Μεταφορά Πακέτων ΙΚΑ..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                Progbar.Value = Progbar.Value + 1
                If Progbar.Value Mod 50 = 0 Then Application.DoEvents()
            Loop Until LoadRslt.EOF
        End If
        ' When the method returns, LoadRslt is closed and can be opened again.
        LoadRslt.Close()


    End Sub

    ''' <summary>
    ''' Turns a field value into a text SQL literal body. Joining it onto "" gives a String whatever
    ''' the field type, so Replace can run on it. Replace then doubles each single quote, so it's
    ''' becomes it''s, which the database reads back as one quote inside the surrounding quotes.
    ''' Callers add the enclosing quotes themselves.
    ''' </summary>
    Private Function SqlText(ByVal Value As Object) As String
        Return ("" & Value).Replace("'", "''")
    End Function

End Class
