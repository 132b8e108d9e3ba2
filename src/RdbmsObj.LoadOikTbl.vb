' Centres the form over the main window's client area, then copies three tables row by row from
' the source on LoadCon into the target through InsertRow: Oik first, then OikApd, then Project.
' All three passes share one recordset, LoadRslt, plus the RowNo counter, the Progbar bar and the
' Lbl label. Each pass resets these, opens LoadRslt, walks every row, and closes LoadRslt before
' the next pass reopens it. LoadCon must already be open when LoadOikTbl runs, because every Open
' call uses it as the active connection.
Partial Public Class RdbmsObj
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Places the form before it is shown, as the program's other forms do: centred in the main
    ''' window's client area, in the program's colours. The build itself runs in Activated.
    ''' </summary>
    Private Sub RdbmsObj_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' VB's "/" gives a Double, which is rounded to fit the integer Top. For example, a client
        ' height of 600 and a form height of 301 give 149.5, which banker's rounding turns into
        ' 150. If the form is taller than the client area, the result is negative and the form
        ' starts above the top edge.
        Me.Top = (MainClHei - Me.Height) / 2
        ' Horizontal centring works the same way as the vertical line above, with the same
        ' rounding and the same negative result when the form is wider than MainClWid.
        Me.Left = (MainClWid - Me.Width) / 2
        ' This runs after positioning, so the colours are applied to the form and its controls
        ' before it first appears.
        FixColors(Me)
    End Sub

    ''' <summary>
    ''' Copies the building-works tables (Oik, OikApd, Project) from the Access file on LoadCon into
    ''' the new database, in the manner of the other loaders: one parameterised insert per row, text
    ''' columns as text (Null as ""), other columns as the source Field. The columns are named in the
    ''' Select, in the order the tables are created above, so the positions match the insert.
    ''' </summary>
    Private Sub LoadOikTbl()
        ' RowNo counts rows within one table only. That is why it is reset before each of the
        ' three passes, and why the label shows progress per table rather than a running total.
        RowNo = 0
        ' A keyset cursor lets ADO report RecordCount. A forward-only cursor would report -1,
        ' which would fail the test below, so the table would be skipped. Read-only locking is
        ' enough because the source is only read.
        LoadRslt.Open("Select Ccode,Pcode,Jcode,Ecode,Oetos,Omonth,Oapod,Odays,Okyriak1,Okyriak2,Okyriak3,Okyriak4,Oapol1,Oapol2,Oapol3,Oapol4,Ohours01,Ohours02,Ohours03,Ohours04,Ohours05,Ohours06,Ohours07,Ohours08,Otakt,OepidCod,OtamCod,Oscode,Ospin,Osepid,Osypol,Osetos,Osmon,OdtAsth1,OdtAsth2,OprAsth1,OprAsth2,OasthDt1,OasthDt2,Oflag,Omisthos,Oaxia01,Oaxia02,Oaxia03,Oaxia04,Oaxia05,Oaxia06,Oaxia07,Oaxia08,Oaxia3,Oepidoma,OepidAxia1,OepidAxia2,Oanadrom,OanStEt,OanEndEt,OanStMon,OanEndMon,OergazAx11,OergazAx12,OergodAx11,OergodAx12,OergazAx21,OergazAx22,OergodAx21,OergodAx22,OergazXart,OergodXart,OergazOga,OergodOga,Ofmy1,Ofmy2,Odiast1,Odiast2,Odiast3,Odiast4,Ohmeres1,Ohmeres2,Ohmeres3,Ohmeres4,OlockRec,OlockApd,Osposo101,Osposo102,Osposo103,Osposo104,Osposo105,Osposo106,Osposo107,Osposo108,Osposo109,Osposo110,Osposo111,Osposo112,Osposo113,Osposo114,Osposo115,Osposo116,Osposo117,Osposo118,Osposo119,Osposo120,Osposo121,Osposo122,Osposo123,Osposo124,Osposo125,Osposo126,Osposo127,Osposo128,Osposo129,Osposo130,Osposo201,Osposo202,Osposo203,Osposo204,Osposo205,Osposo206,Osposo207,Osposo208,Osposo209,Osposo210,Osposo211,Osposo212,Osposo213,Osposo214,Osposo215,Osposo216,Osposo217,Osposo218,Osposo219,Osposo220,Osposo221,Osposo222,Osposo223,Osposo224,Osposo225,Osposo226,Osposo227,Osposo228,Osposo229,Osposo230,OdieHours,Otriet,OeidAsf,Okad,OkadEid,Oprokat1,Oprokat2,Oprokat3,Oprokat4,OprtPro,OflAsth,OeisfAll,Xhmer,xores1,xores2 From Oik", LoadCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        ' An empty table, or one whose count is unknown, skips the loop entirely. LoadRslt is
        ' still closed further down, so the next Open does not hit an already-open recordset.
        If LoadRslt.RecordCount > 0 Then
            Progbar.Value = 0
            ' Maximum equals the row count, so one increment per row brings Value exactly to
            ' Maximum and never past it. Going past Maximum would make the ProgressBar throw.
            Progbar.Maximum = LoadRslt.RecordCount
            LoadRslt.MoveFirst()
            ' The test sits at the bottom of the loop. That is sound only because the count check
            ' above guarantees at least one row before the first InsertRow.
            Do
                ' The arguments are matched by position to the 157 columns (indices 0 to 156) in
                ' the Select and Insert lists. Text columns go through FieldText at indices 0-3,
                ' 24-30, 37-38, 72-75, 144-146, 151-152 and 154-156; every other index passes the
                ' Field object itself. Adding or removing a column means changing the Select list,
                ' the Insert column list, the placeholders and the argument at the same position.
                ' Otherwise every later value shifts into the wrong column.
                InsertRow("Insert Into Oik (Ccode,Pcode,Jcode,Ecode,Oetos,Omonth,Oapod,Odays,Okyriak1,Okyriak2,Okyriak3,Okyriak4,Oapol1,Oapol2,Oapol3,Oapol4,Ohours01,Ohours02,Ohours03,Ohours04,Ohours05,Ohours06,Ohours07,Ohours08,Otakt,OepidCod,OtamCod,Oscode,Ospin,Osepid,Osypol,Osetos,Osmon,OdtAsth1,OdtAsth2,OprAsth1,OprAsth2,OasthDt1,OasthDt2,Oflag,Omisthos,Oaxia01,Oaxia02,Oaxia03,Oaxia04,Oaxia05,Oaxia06,Oaxia07,Oaxia08,Oaxia3,Oepidoma,OepidAxia1,OepidAxia2,Oanadrom,OanStEt,OanEndEt,OanStMon,OanEndMon,OergazAx11,OergazAx12,OergodAx11,OergodAx12,OergazAx21,OergazAx22,OergodAx21,OergodAx22,OergazXart,OergodXart,OergazOga,OergodOga,Ofmy1,Ofmy2,Odiast1,Odiast2,Odiast3,Odiast4,Ohmeres1,Ohmeres2,Ohmeres3,Ohmeres4,OlockRec,OlockApd,Osposo101,Osposo102,Osposo103,Osposo104,Osposo105,Osposo106,Osposo107,Osposo108,Osposo109,Osposo110,Osposo111,Osposo112,Osposo113,Osposo114,Osposo115,Osposo116,Osposo117,Osposo118,Osposo119,Osposo120,Osposo121,Osposo122,Osposo123,Osposo124,Osposo125,Osposo126,Osposo127,Osposo128,Osposo129,Osposo130,Osposo201,Osposo202,Osposo203,Osposo204,Osposo205,Osposo206,Osposo207,Osposo208,Osposo209,Osposo210,Osposo211,Osposo212,Osposo213,Osposo214,Osposo215,Osposo216,Osposo217,Osposo218,Osposo219,Osposo220,Osposo221,Osposo222,Osposo223,Osposo224,Osposo225,Osposo226,Osposo227,Osposo228,Osposo229,Osposo230,OdieHours,Otriet,OeidAsf,Okad,OkadEid,Oprokat1,Oprokat2,Oprokat3,Oprokat4,OprtPro,OflAsth,OeisfAll,Xhmer,xores1,xores2) Values (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)", _
                          FieldText(LoadRslt.Fields(0).Value), FieldText(LoadRslt.Fields(1).Value), _
                          FieldText(LoadRslt.Fields(2).Value), FieldText(LoadRslt.Fields(3).Value), LoadRslt.Fields(4), _
                          LoadRslt.Fields(5), LoadRslt.Fields(6), LoadRslt.Fields(7), LoadRslt.Fields(8), LoadRslt.Fields(9), _
                          LoadRslt.Fields(10), LoadRslt.Fields(11), LoadRslt.Fields(12), LoadRslt.Fields(13), _
                          LoadRslt.Fields(14), LoadRslt.Fields(15), LoadRslt.Fields(16), LoadRslt.Fields(17), _
                          LoadRslt.Fields(18), LoadRslt.Fields(19), LoadRslt.Fields(20), LoadRslt.Fields(21), _
                          LoadRslt.Fields(22), LoadRslt.Fields(23), FieldText(LoadRslt.Fields(24).Value), _
                          FieldText(LoadRslt.Fields(25).Value), FieldText(LoadRslt.Fields(26).Value), _
                          FieldText(LoadRslt.Fields(27).Value), FieldText(LoadRslt.Fields(28).Value), _
                          FieldText(LoadRslt.Fields(29).Value), FieldText(LoadRslt.Fields(30).Value), LoadRslt.Fields(31), _
                          LoadRslt.Fields(32), LoadRslt.Fields(33), LoadRslt.Fields(34), LoadRslt.Fields(35), _
                          LoadRslt.Fields(36), FieldText(LoadRslt.Fields(37).Value), FieldText(LoadRslt.Fields(38).Value), _
                          LoadRslt.Fields(39), LoadRslt.Fields(40), LoadRslt.Fields(41), LoadRslt.Fields(42), _
                          LoadRslt.Fields(43), LoadRslt.Fields(44), LoadRslt.Fields(45), LoadRslt.Fields(46), _
                          LoadRslt.Fields(47), LoadRslt.Fields(48), LoadRslt.Fields(49), LoadRslt.Fields(50), _
                          LoadRslt.Fields(51), LoadRslt.Fields(52), LoadRslt.Fields(53), LoadRslt.Fields(54), _
                          LoadRslt.Fields(55), LoadRslt.Fields(56), LoadRslt.Fields(57), LoadRslt.Fields(58), _
                          LoadRslt.Fields(59), LoadRslt.Fields(60), LoadRslt.Fields(61), LoadRslt.Fields(62), _
                          LoadRslt.Fields(63), LoadRslt.Fields(64), LoadRslt.Fields(65), LoadRslt.Fields(66), _
                          LoadRslt.Fields(67), LoadRslt.Fields(68), LoadRslt.Fields(69), LoadRslt.Fields(70), _
                          LoadRslt.Fields(71), FieldText(LoadRslt.Fields(72).Value), FieldText(LoadRslt.Fields(73).Value), _
                          FieldText(LoadRslt.Fields(74).Value), FieldText(LoadRslt.Fields(75).Value), LoadRslt.Fields(76), _
                          LoadRslt.Fields(77), LoadRslt.Fields(78), LoadRslt.Fields(79), LoadRslt.Fields(80), _
                          LoadRslt.Fields(81), LoadRslt.Fields(82), LoadRslt.Fields(83), LoadRslt.Fields(84), _
                          LoadRslt.Fields(85), LoadRslt.Fields(86), LoadRslt.Fields(87), LoadRslt.Fields(88), _
                          LoadRslt.Fields(89), LoadRslt.Fields(90), LoadRslt.Fields(91), LoadRslt.Fields(92), _
                          LoadRslt.Fields(93), LoadRslt.Fields(94), LoadRslt.Fields(95), LoadRslt.Fields(96), _
                          LoadRslt.Fields(97), LoadRslt.Fields(98), LoadRslt.Fields(99), LoadRslt.Fields(100), _
                          LoadRslt.Fields(101), LoadRslt.Fields(102), LoadRslt.Fields(103), LoadRslt.Fields(104), _
                          LoadRslt.Fields(105), LoadRslt.Fields(106), LoadRslt.Fields(107), LoadRslt.Fields(108), _
                          LoadRslt.Fields(109), LoadRslt.Fields(110), LoadRslt.Fields(111), LoadRslt.Fields(112), _
                          LoadRslt.Fields(113), LoadRslt.Fields(114), LoadRslt.Fields(115), LoadRslt.Fields(116), _
                          LoadRslt.Fields(117), LoadRslt.Fields(118), LoadRslt.Fields(119), LoadRslt.Fields(120), _
                          LoadRslt.Fields(121), LoadRslt.Fields(122), LoadRslt.Fields(123), LoadRslt.Fields(124), _
                          LoadRslt.Fields(125), LoadRslt.Fields(126), LoadRslt.Fields(127), LoadRslt.Fields(128), _
                          LoadRslt.Fields(129), LoadRslt.Fields(130), LoadRslt.Fields(131), LoadRslt.Fields(132), _
                          LoadRslt.Fields(133), LoadRslt.Fields(134), LoadRslt.Fields(135), LoadRslt.Fields(136), _
                          LoadRslt.Fields(137), LoadRslt.Fields(138), LoadRslt.Fields(139), LoadRslt.Fields(140), _
                          LoadRslt.Fields(141), LoadRslt.Fields(142), LoadRslt.Fields(143), _
                          FieldText(LoadRslt.Fields(144).Value), FieldText(LoadRslt.Fields(145).Value), _
                          FieldText(LoadRslt.Fields(146).Value), LoadRslt.Fields(147), LoadRslt.Fields(148), _
                          LoadRslt.Fields(149), LoadRslt.Fields(150), FieldText(LoadRslt.Fields(151).Value), _
                          FieldText(LoadRslt.Fields(152).Value), LoadRslt.Fields(153), FieldText(LoadRslt.Fields(154).Value), _
                          FieldText(LoadRslt.Fields(155).Value), FieldText(LoadRslt.Fields(156).Value))
                ' The cursor advances before the counters are updated. After the last row this
                ' sets EOF, which ends the loop, so InsertRow never reads fields at EOF.
                LoadRslt.MoveNext()
                RowNo = RowNo + 1
                ' Shows "rows done/total" for the current table. For example, after the first of
                ' 250 Oik rows the label ends in "1/250", and after the last it ends in "250/250".
                Lbl.Text = "Μεταφορά κινήσεων οικοδομικών έργων..." & RowNo & "/" & LoadRslt.RecordCount
                ' The copy runs on the form's thread and the shown loop never yields to the
                ' message loop. Refresh forces the new text to paint at once instead of only after
                ' the whole table is done.
                Lbl.Refresh()
                ' Moves the bar in step with RowNo, so for a table of n rows it finishes at n, the
                ' Maximum set above.
                Progbar.Value = Progbar.Value + 1
            Loop While Not LoadRslt.EOF
        End If
        ' Closing here is required: the next pass calls Open on this same LoadRslt, and ADO raises
        ' an error when Open is called on a recordset that is still open.
        LoadRslt.Close()

        ' This resets the per-table counter for the OikApd pass, so the label restarts at 1.
        RowNo = 0
        ' OikApd lists Ecode before Pcode and Jcode, unlike Oik. That is harmless because the
        ' Select order and the Insert column list below are the same, and positions are what bind
        ' values.
        LoadRslt.Open("Select Ccode,Ecode,Pcode,Jcode,Aetos,Amonth,AapodType,AapdType,Adays,Ahmer,Aapod,AergazAx,AergodAx,Apaket,Aapo,Aeos,Aika From OikApd", LoadCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        ' Same empty-table handling as the Oik pass: nothing is inserted and the bar is left as
        ' the previous pass set it.
        If LoadRslt.RecordCount > 0 Then
            Progbar.Value = 0
            Progbar.Maximum = LoadRslt.RecordCount
            LoadRslt.MoveFirst()
            Do
                ' There are 17 positions, indices 0 to 16. Indices 0-3 (the four codes) and 13-16
                ' go through FieldText; indices 4-12 pass the Field objects. Positions must stay
                ' aligned with the Select list above.
                InsertRow("Insert Into OikApd (Ccode,Ecode,Pcode,Jcode,Aetos,Amonth,AapodType,AapdType,Adays,Ahmer,Aapod,AergazAx,AergodAx,Apaket,Aapo,Aeos,Aika) Values (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)", _
                          FieldText(LoadRslt.Fields(0).Value), FieldText(LoadRslt.Fields(1).Value), _
                          FieldText(LoadRslt.Fields(2).Value), FieldText(LoadRslt.Fields(3).Value), LoadRslt.Fields(4), _
                          LoadRslt.Fields(5), LoadRslt.Fields(6), LoadRslt.Fields(7), LoadRslt.Fields(8), LoadRslt.Fields(9), _
                          LoadRslt.Fields(10), LoadRslt.Fields(11), LoadRslt.Fields(12), _
                          FieldText(LoadRslt.Fields(13).Value), FieldText(LoadRslt.Fields(14).Value), _
                          FieldText(LoadRslt.Fields(15).Value), FieldText(LoadRslt.Fields(16).Value))
                ' Advancing first sets EOF after the last row, which ends the loop.
                LoadRslt.MoveNext()
                RowNo = RowNo + 1
                ' The same per-table progress text as in the Oik pass, e.g. "3/40" after the third
                ' of 40 rows.
                Lbl.Text = "Μεταφορά στοιχείων Α.Π.Δ. οικοδομικών έργων..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                ' The bar reaches the count given to Maximum for this table exactly on the last
                ' row.
                Progbar.Value = Progbar.Value + 1
            Loop While Not LoadRslt.EOF
        End If
        ' Closing frees LoadRslt so the Project pass can open it.
        LoadRslt.Close()

        ' This resets the counter for the third and last pass.
        RowNo = 0
        ' The Project Select lists 33 columns, indices 0 to 32. Its order must match the Insert
        ' column list below.
        LoadRslt.Open("Select Ccode,Pcode,Pper,Plog,PapdPer1,PapdPer2,Pamoe,Pika,Ppar,Podos,Ptk,Ppolh,Aepon,Aonoma,Apatera,Aodos,Atk,Apolh,Amhtroo,Aafm,Faseis,Fensima0,Fensima1,Fensima2,Fensima3,Fensima4,Fensima5,Fensima6,Fensima7,Fensima8,Fensima9,PikaCode,PikaPass From Project", LoadCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        ' An empty Project table leaves the label and bar showing the end of the OikApd pass.
        If LoadRslt.RecordCount > 0 Then
            Progbar.Value = 0
            Progbar.Maximum = LoadRslt.RecordCount
            LoadRslt.MoveFirst()
            Do
                ' Almost every column here is text through FieldText. Only indices 21 to 30, the
                ' ten Fensima columns, pass the Field objects directly. Keep the positions aligned
                ' with the Select list when editing either one.
                InsertRow("Insert Into Project (Ccode,Pcode,Pper,Plog,PapdPer1,PapdPer2,Pamoe,Pika,Ppar,Podos,Ptk,Ppolh,Aepon,Aonoma,Apatera,Aodos,Atk,Apolh,Amhtroo,Aafm,Faseis,Fensima0,Fensima1,Fensima2,Fensima3,Fensima4,Fensima5,Fensima6,Fensima7,Fensima8,Fensima9,PikaCode,PikaPass) Values (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)", _
                          FieldText(LoadRslt.Fields(0).Value), FieldText(LoadRslt.Fields(1).Value), _
                          FieldText(LoadRslt.Fields(2).Value), FieldText(LoadRslt.Fields(3).Value), _
                          FieldText(LoadRslt.Fields(4).Value), FieldText(LoadRslt.Fields(5).Value), _
                          FieldText(LoadRslt.Fields(6).Value), FieldText(LoadRslt.Fields(7).Value), _
                          FieldText(LoadRslt.Fields(8).Value), FieldText(LoadRslt.Fields(9).Value), _
                          FieldText(LoadRslt.Fields(10).Value), FieldText(LoadRslt.Fields(11).Value), _
                          FieldText(LoadRslt.Fields(12).Value), FieldText(LoadRslt.Fields(13).Value), _
                          FieldText(LoadRslt.Fields(14).Value), FieldText(LoadRslt.Fields(15).Value), _
                          FieldText(LoadRslt.Fields(16).Value), FieldText(LoadRslt.Fields(17).Value), _
                          FieldText(LoadRslt.Fields(18).Value), FieldText(LoadRslt.Fields(19).Value), _
                          FieldText(LoadRslt.Fields(20).Value), LoadRslt.Fields(21), LoadRslt.Fields(22), _
                          LoadRslt.Fields(23), LoadRslt.Fields(24), LoadRslt.Fields(25), LoadRslt.Fields(26), _
                          LoadRslt.Fields(27), LoadRslt.Fields(28), LoadRslt.Fields(29), LoadRslt.Fields(30), _
                          FieldText(LoadRslt.Fields(31).Value), FieldText(LoadRslt.Fields(32).Value))
                ' The move sets EOF after the final row, which stops the loop.
                LoadRslt.MoveNext()
                RowNo = RowNo + 1
                ' Shows per-table progress for Project rows, counted from 1.
                Lbl.Text = "Μεταφορά οικοδομικών έργων..." & RowNo & "/" & LoadRslt.RecordCount
                Lbl.Refresh()
                ' One step per Project row, ending at the Maximum set for this pass.
                Progbar.Value = Progbar.Value + 1
            Loop While Not LoadRslt.EOF
        End If
        ' This final Close leaves LoadRslt closed, so whatever runs after this method can call
        ' Open on it again without error.
        LoadRslt.Close()
    End Sub

End Class
