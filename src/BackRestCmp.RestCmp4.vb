' Continues the company restore with eleven further tables, reading from the backup connection
' passed in and writing to MisCon. Every table except KinsApd follows probe-then-insert: each
' backup row for the company is looked up in MisCon by its key through RstRslt(1) and inserted
' only when absent, so rows already present keep their current values. KinsApd is replaced
' instead: the company's rows in MisCon are deleted first and every backup row is inserted. Jobs
' is read for all companies and keyed by Jcode alone, and each table adds its backup row count to
' Rowcnt.
Imports ADODB

Partial Public Class BackRestCmp
    Inherits System.Windows.Forms.Form

    Private Sub RestCmp4(ByVal RestCon As ADODB.Connection, ByRef Rowcnt As Integer)
        ' Counter for the two thirty-step loops that name the Osposo columns; 1 to 30 fits a Byte.
        Dim m As Byte
        ' Holds the generated third Update of the Oik block, rebuilt from scratch for each new Oik
        ' row.
        Dim TSql As String
        ' Sent again before this step's inserts, under the same Appl.AccSql condition as in
        ' RestCmp2, so day-first date text is read the same way here.
        If Appl.AccSql = 1 Then MisCon.Execute("Set Dateformat dmy", , ADODB.CommandTypeEnum.adCmdText)
        Lbl(1).Text = "Μεταφορά στοιχείων Α.Π.Δ...."
        Lbl(1).Refresh()
        ' KinsApd is replaced rather than merged: every MisCon row for this company is deleted
        ' before the backup is read, so afterwards MisCon holds exactly the backup's KinsApd rows
        ' for the company, and none if the backup has none. The company code is quoted with
        ' Replace directly, the same apostrophe doubling that SqlText performs.
        MisCon.Execute("Delete From KinsApd Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", , ADODB.CommandTypeEnum.adCmdText)
        ' Source rows come from RestCon; Select * makes the field indexes below follow the backup
        ' table's column order.
        RstRslt(0).Open("Select * From KinsApd Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", RestCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If RstRslt(0).RecordCount > 0 Then
            Rowcnt += RstRslt(0).RecordCount
            RstRslt(0).MoveFirst()
            Do
                ' No existence probe is needed because the Delete above already emptied the
                ' company's rows. Fields 0 to 18 map in order; Apaket, Aapo and Aeos (fields 14,
                ' 16 and 17) are quoted, while Aepik (field 15) is numeric.
                MisCon.Execute("Insert Into KinsApd (Ccode,Ecode,Aetos,Amonth,AapodType,AapdType,Adays,Ahmer,Aapod,AergazAx,AergodAx,Aeee,Amee,Akyriak,Apaket,Aepik,Aapo,Aeos,Apos) Values ('" & SqlText(RstRslt(0).Fields(0).Value) & "','" & SqlText(RstRslt(0).Fields(1).Value) & "'," & CStr(RstRslt(0).Fields(2).Value) & "," & CStr(RstRslt(0).Fields(3).Value) & "," & CStr(RstRslt(0).Fields(4).Value) & "," & CStr(RstRslt(0).Fields(5).Value) & "," & CStr(RstRslt(0).Fields(6).Value) & "," & CStr(RstRslt(0).Fields(7).Value) & "," & CStr(RstRslt(0).Fields(8).Value) & "," & CStr(RstRslt(0).Fields(9).Value) & "," & CStr(RstRslt(0).Fields(10).Value) & "," & CStr(RstRslt(0).Fields(11).Value) & "," & CStr(RstRslt(0).Fields(12).Value) & "," & CStr(RstRslt(0).Fields(13).Value) & ",'" & SqlText(RstRslt(0).Fields(14).Value) & "'," & CStr(RstRslt(0).Fields(15).Value) & ",'" & SqlText(RstRslt(0).Fields(16).Value) & "','" & SqlText(RstRslt(0).Fields(17).Value) & "'," & CStr(RstRslt(0).Fields(18).Value) & ")", , ADODB.CommandTypeEnum.adCmdText)
                RstRslt(0).MoveNext()
            Loop Until RstRslt(0).EOF
        End If
        ' No progress step after KinsApd; the step at the end of the KinsHmer block covers both
        ' tables.
        RstRslt(0).Close()
        Lbl(1).Text = "Μεταφορά ωραρίων κινήσεων..."
        Lbl(1).Refresh()
        RstRslt(0).Open("Select * From KinsHmer Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", RestCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If RstRslt(0).RecordCount > 0 Then
            Rowcnt += RstRslt(0).RecordCount
            RstRslt(0).MoveFirst()
            Do
                ' KinsHmer is keyed by company, employee, year Xetos and month Xmonth (fields 0 to
                ' 3); a month already present is left as it is.
                RstRslt(1).Open("Select Ccode From KinsHmer Where Ccode='" & SqlText(RstRslt(0).Fields(0).Value) & "' And Ecode='" & SqlText(RstRslt(0).Fields(1).Value) & "' And Xetos=" & CStr(RstRslt(0).Fields(2).Value) & " And Xmonth=" & CStr(RstRslt(0).Fields(3).Value), MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                ' RecordCount <= 0 is the same test as the empty Then branch in RestCmp2: insert
                ' only when the probe found nothing.
                If RstRslt(1).RecordCount <= 0 Then
                    ' Xhmer and Xores1 to Xores4 (fields 4 to 8) are quoted text; Xmo and
                    ' XlstWeekHours (fields 9 and 10) are numeric.
                    MisCon.Execute("Insert Into KinsHmer (Ccode,Ecode,Xetos,Xmonth,Xhmer,Xores1,Xores2,Xores3,Xores4,Xmo,XlstWeekHours) Values ('" & SqlText(RstRslt(0).Fields(0).Value) & "','" & SqlText(RstRslt(0).Fields(1).Value) & "'," & CStr(RstRslt(0).Fields(2).Value) & "," & CStr(RstRslt(0).Fields(3).Value) & ",'" & SqlText(RstRslt(0).Fields(4).Value) & "','" & SqlText(RstRslt(0).Fields(5).Value) & "','" & SqlText(RstRslt(0).Fields(6).Value) & "','" & SqlText(RstRslt(0).Fields(7).Value) & "','" & SqlText(RstRslt(0).Fields(8).Value) & "'," & CStr(RstRslt(0).Fields(9).Value) & "," & CStr(RstRslt(0).Fields(10).Value) & ")", , ADODB.CommandTypeEnum.adCmdText)
                End If
                RstRslt(1).Close()
                RstRslt(0).MoveNext()
            Loop Until RstRslt(0).EOF
        End If
        RstRslt(0).Close()
        ' First progress step of this method; each later table advances the bar once, ten steps in
        ' all for eleven tables.
        ProgBar.Value += 1 : System.Windows.Forms.Application.DoEvents()
        Lbl(1).Text = "Μεταφορά στοιχείων υπερωριών..."
        Lbl(1).Refresh()
        RstRslt(0).Open("Select * From KinsYper Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", RestCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If RstRslt(0).RecordCount > 0 Then
            Rowcnt += RstRslt(0).RecordCount
            RstRslt(0).MoveFirst()
            Do
                ' KinsYper uses an eight-part key, from company down to Yapo and Yeos (fields 0 to
                ' 7), so two rows for the same day and type are distinct when their Yapo or Yeos
                ' text differs.
                RstRslt(1).Open("Select Ccode From KinsYper Where Ccode='" & SqlText(RstRslt(0).Fields(0).Value) & "' And Ecode='" & SqlText(RstRslt(0).Fields(1).Value) & "' And Yetos=" & CStr(RstRslt(0).Fields(2).Value) & " And Ymonth=" & CStr(RstRslt(0).Fields(3).Value) & " And Yday=" & CStr(RstRslt(0).Fields(4).Value) & " And Ytype=" & CStr(RstRslt(0).Fields(5).Value) & " And Yapo='" & SqlText(RstRslt(0).Fields(6).Value) & "' And Yeos='" & SqlText(RstRslt(0).Fields(7).Value) & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If RstRslt(1).RecordCount <= 0 Then
                    ' Fields 8 to 10 (Oapo, Oeos, Repo) are not part of the key and are copied
                    ' only when the row is new.
                    MisCon.Execute("Insert Into KinsYper (Ccode,Ecode,Yetos,Ymonth,Yday,Ytype,Yapo,Yeos,Oapo,Oeos,Repo) Values ('" & SqlText(RstRslt(0).Fields(0).Value) & "','" & SqlText(RstRslt(0).Fields(1).Value) & "'," & CStr(RstRslt(0).Fields(2).Value) & "," & CStr(RstRslt(0).Fields(3).Value) & "," & CStr(RstRslt(0).Fields(4).Value) & "," & CStr(RstRslt(0).Fields(5).Value) & ",'" & SqlText(RstRslt(0).Fields(6).Value) & "','" & SqlText(RstRslt(0).Fields(7).Value) & "','" & SqlText(RstRslt(0).Fields(8).Value) & "','" & SqlText(RstRslt(0).Fields(9).Value) & "','" & SqlText(RstRslt(0).Fields(10).Value) & "')", , ADODB.CommandTypeEnum.adCmdText)
                End If
                RstRslt(1).Close()
                RstRslt(0).MoveNext()
            Loop Until RstRslt(0).EOF
        End If
        RstRslt(0).Close()
        ProgBar.Value += 1 : System.Windows.Forms.Application.DoEvents()
        Lbl(1).Text = "Μεταφορά κινήσεων οικοδομικών έργων..."
        Lbl(1).Refresh()
        RstRslt(0).Open("Select * From Oik Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", RestCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If RstRslt(0).RecordCount > 0 Then
            Rowcnt += RstRslt(0).RecordCount
            RstRslt(0).MoveFirst()
            Do
                ' Oik is keyed on seven fields, 0 to 6: company, Pcode, Jcode, employee, year,
                ' month and Oapod. The three Updates below repeat this exact filter, so they reach
                ' only the row the Insert creates.
                RstRslt(1).Open("Select Ccode From Oik Where Ccode='" & SqlText(RstRslt(0).Fields(0).Value) & "' And Pcode='" & SqlText(RstRslt(0).Fields(1).Value) & "' And Jcode='" & SqlText(RstRslt(0).Fields(2).Value) & "' And Ecode='" & SqlText(RstRslt(0).Fields(3).Value) & "' And Oetos=" & CStr(RstRslt(0).Fields(4).Value) & " And Omonth=" & CStr(RstRslt(0).Fields(5).Value) & " And Oapod=" & CStr(RstRslt(0).Fields(6).Value), MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If RstRslt(1).RecordCount <= 0 Then
                    ' Key-only Insert; the remaining columns, taken from fields 7 to 156, are
                    ' written by the three Updates that follow, which depend on this row existing.
                    MisCon.Execute("Insert Into Oik (Ccode,Pcode,Jcode,Ecode,Oetos,Omonth,Oapod) Values ('" & SqlText(RstRslt(0).Fields(0).Value) & "','" & SqlText(RstRslt(0).Fields(1).Value) & "','" & SqlText(RstRslt(0).Fields(2).Value) & "','" & SqlText(RstRslt(0).Fields(3).Value) & "'," & CStr(RstRslt(0).Fields(4).Value) & "," & CStr(RstRslt(0).Fields(5).Value) & "," & CStr(RstRslt(0).Fields(6).Value) & ")", , ADODB.CommandTypeEnum.adCmdText)
                    ' Fields 7 to 39, 58 to 79 and 152, not in index order: Ohmeres1 to Ohmeres4
                    ' come from fields 76 to 79, the OergazAx and OergodAx pairs interleave fields
                    ' 58 to 65, and Odiast1 to Odiast4 take fields 72 to 75.
                    MisCon.Execute("Update Oik Set Ohmeres1=" & CStr(RstRslt(0).Fields(76).Value) & ",Ohmeres2=" & CStr(RstRslt(0).Fields(77).Value) & ",Ohmeres3=" & CStr(RstRslt(0).Fields(78).Value) & ",Ohmeres4=" & CStr(RstRslt(0).Fields(79).Value) & ",Odays=" & CStr(RstRslt(0).Fields(7).Value) & ",Okyriak1=" & CStr(RstRslt(0).Fields(8).Value) & ",Okyriak2=" & CStr(RstRslt(0).Fields(9).Value) & ",Okyriak3=" & CStr(RstRslt(0).Fields(10).Value) & ",Okyriak4=" & CStr(RstRslt(0).Fields(11).Value) & ",Oapol1=" & CStr(RstRslt(0).Fields(12).Value) & ",Oapol2=" & CStr(RstRslt(0).Fields(13).Value) & ",Oapol3=" & CStr(RstRslt(0).Fields(14).Value) & ",Oapol4=" & CStr(RstRslt(0).Fields(15).Value) & ",Ohours01=" & CStr(RstRslt(0).Fields(16).Value) & ",Ohours02=" & CStr(RstRslt(0).Fields(17).Value) & ",Ohours03=" & CStr(RstRslt(0).Fields(18).Value) & ",Ohours04=" & CStr(RstRslt(0).Fields(19).Value) & ",Ohours05=" & CStr(RstRslt(0).Fields(20).Value) & ",Ohours06=" & CStr(RstRslt(0).Fields(21).Value) & ",Ohours07=" & CStr(RstRslt(0).Fields(22).Value) & ",Ohours08=" & CStr(RstRslt(0).Fields(23).Value) & ",Otakt='" & SqlText(RstRslt(0).Fields(24).Value) & "'" & ",OepidCod='" & SqlText(RstRslt(0).Fields(25).Value) & "',OtamCod='" & SqlText(RstRslt(0).Fields(26).Value) & "',Oscode='" & SqlText(RstRslt(0).Fields(27).Value) & "',Ospin='" & SqlText(RstRslt(0).Fields(28).Value) & "',Osepid='" & SqlText(RstRslt(0).Fields(29).Value) & "',Osypol='" & SqlText(RstRslt(0).Fields(30).Value) & "',Osetos=" & CStr(RstRslt(0).Fields(31).Value) & ",Osmon=" & CStr(RstRslt(0).Fields(32).Value) & ",OdtAsth1=" & CStr(RstRslt(0).Fields(33).Value) & ",OdtAsth2=" & CStr(RstRslt(0).Fields(34).Value) & ",OprAsth1=" & CStr(RstRslt(0).Fields(35).Value) & ",OprAsth2=" & CStr(RstRslt(0).Fields(36).Value) & ",OasthDt1='" & SqlText(RstRslt(0).Fields(37).Value) & "',OasthDt2='" & SqlText(RstRslt(0).Fields(38).Value) & "',OflAsth='" & SqlText(RstRslt(0).Fields(152).Value) & "'" & ",Oflag=" & CStr(RstRslt(0).Fields(39).Value) & ",OergazAx11=" & CStr(RstRslt(0).Fields(58).Value) & ",OergazAx12=" & CStr(RstRslt(0).Fields(59).Value) & ",OergazAx21=" & CStr(RstRslt(0).Fields(62).Value) & ",OergazAx22=" & CStr(RstRslt(0).Fields(63).Value) & ",OergodAx11=" & CStr(RstRslt(0).Fields(60).Value) & ",OergodAx12=" & CStr(RstRslt(0).Fields(61).Value) & ",OergodAx21=" & CStr(RstRslt(0).Fields(64).Value) & ",OergodAx22=" & CStr(RstRslt(0).Fields(65).Value) & ",Odiast1='" & SqlText(RstRslt(0).Fields(72).Value) & "',Odiast2='" & SqlText(RstRslt(0).Fields(73).Value) & "',Odiast3='" & SqlText(RstRslt(0).Fields(74).Value) & "',Odiast4='" & SqlText(RstRslt(0).Fields(75).Value) & "'" & " Where Ccode='" & SqlText(RstRslt(0).Fields(0).Value) & "' And Pcode='" & SqlText(RstRslt(0).Fields(1).Value) & "' And Jcode='" & SqlText(RstRslt(0).Fields(2).Value) & "' And Ecode='" & SqlText(RstRslt(0).Fields(3).Value) & "' And Oetos=" & CStr(RstRslt(0).Fields(4).Value) & " And Omonth=" & CStr(RstRslt(0).Fields(5).Value) & " And Oapod=" & CStr(RstRslt(0).Fields(6).Value), , ADODB.CommandTypeEnum.adCmdText)
                    ' Fields 40 to 57, 66 to 71, 80, 81, 142 to 151 and 153 to 156; fields 80 and
                    ' 81 fill OlockRec and OlockApd, and Xhmer, Xores1 and Xores2 take the last
                    ' three, fields 154 to 156.
                    MisCon.Execute("Update Oik Set Omisthos=" & CStr(RstRslt(0).Fields(40).Value) & ",Oaxia01=" & CStr(RstRslt(0).Fields(41).Value) & ",Oaxia02=" & CStr(RstRslt(0).Fields(42).Value) & ",Oaxia03=" & CStr(RstRslt(0).Fields(43).Value) & ",Oaxia04=" & CStr(RstRslt(0).Fields(44).Value) & ",Oaxia05=" & CStr(RstRslt(0).Fields(45).Value) & ",Oaxia06=" & CStr(RstRslt(0).Fields(46).Value) & ",Oaxia07=" & CStr(RstRslt(0).Fields(47).Value) & ",Oaxia08=" & CStr(RstRslt(0).Fields(48).Value) & ",Oaxia3=" & CStr(RstRslt(0).Fields(49).Value) & ",Oepidoma=" & CStr(RstRslt(0).Fields(50).Value) & ",OepidAxia1=" & CStr(RstRslt(0).Fields(51).Value) & ",OepidAxia2=" & CStr(RstRslt(0).Fields(52).Value) & ",Oprokat1=" & CStr(RstRslt(0).Fields(147).Value) & ",Oprokat2=" & CStr(RstRslt(0).Fields(148).Value) & ",Oprokat3=" & CStr(RstRslt(0).Fields(149).Value) & ",Oprokat4=" & CStr(RstRslt(0).Fields(150).Value) & ",Oanadrom=" & CStr(RstRslt(0).Fields(53).Value) & ",OanStEt=" & CStr(RstRslt(0).Fields(54).Value) & ",OanEndEt=" & CStr(RstRslt(0).Fields(55).Value) & ",OanStMon=" & CStr(RstRslt(0).Fields(56).Value) & ",OanEndMon=" & CStr(RstRslt(0).Fields(57).Value) & ",OergazXart=" & CStr(RstRslt(0).Fields(66).Value) & ",OergodXart=" & CStr(RstRslt(0).Fields(67).Value) & ",OergazOga=" & CStr(RstRslt(0).Fields(68).Value) & ",OergodOga=" & CStr(RstRslt(0).Fields(69).Value) & ",Otriet=" & CStr(RstRslt(0).Fields(143).Value) & ",Oprtpro='" & SqlText(RstRslt(0).Fields(151).Value) & "'" & ",Ofmy1=" & CStr(RstRslt(0).Fields(70).Value) & ",Ofmy2=" & CStr(RstRslt(0).Fields(71).Value) & ",OeisfAll=" & CStr(RstRslt(0).Fields(153).Value) & ",OlockRec=" & CStr(RstRslt(0).Fields(80).Value) & ",OlockApd=" & CStr(RstRslt(0).Fields(81).Value) & ",OdieHours=" & CStr(RstRslt(0).Fields(142).Value) & ",Oeidasf='" & SqlText(RstRslt(0).Fields(144).Value) & "',Okad='" & SqlText(RstRslt(0).Fields(145).Value) & "',Okadeid='" & SqlText(RstRslt(0).Fields(146).Value) & "',Xhmer='" & SqlText(RstRslt(0).Fields(154).Value) & "',Xores1='" & SqlText(RstRslt(0).Fields(155).Value) & "',Xores2='" & SqlText(RstRslt(0).Fields(156).Value) & "'" & " Where Ccode='" & SqlText(RstRslt(0).Fields(0).Value) & "' And Pcode='" & SqlText(RstRslt(0).Fields(1).Value) & "' And Jcode='" & SqlText(RstRslt(0).Fields(2).Value) & "' And Ecode='" & SqlText(RstRslt(0).Fields(3).Value) & "' And Oetos=" & CStr(RstRslt(0).Fields(4).Value) & " And Omonth=" & CStr(RstRslt(0).Fields(5).Value) & " And Oapod=" & CStr(RstRslt(0).Fields(6).Value), , ADODB.CommandTypeEnum.adCmdText)
                    ' The third Update is built in a loop because its sixty column names follow a
                    ' numbering pattern: Osposo101 to Osposo130 from fields 82 to 111, and
                    ' Osposo201 to Osposo230 from fields 112 to 141.
                    TSql = "Update Oik Set "
                    For m = 1 To 30
                        ' IIf pads m to two digits: m = 5 gives Osposo105 from field 86, m = 12
                        ' gives Osposo112 from field 93, and m = 30 gives Osposo130 from field
                        ' 111. Each assignment ends with a comma.
                        TSql &= "Osposo1" & IIf(m <= 9, "0" & CStr(m), CStr(m)) & "=" & CStr(RstRslt(0).Fields(81 + m).Value) & ","
                    Next
                    For m = 1 To 30
                        ' Same padding with offset 111: m = 1 writes Osposo201 from field 112 and
                        ' m = 30 writes Osposo230 from field 141, so the two loops together cover
                        ' fields 82 to 141 without a gap.
                        TSql &= "Osposo2" & IIf(m <= 9, "0" & CStr(m), CStr(m)) & "=" & CStr(RstRslt(0).Fields(111 + m).Value) & ","
                    Next
                    ' Drops the comma left after the Osposo230 assignment; both loops always run,
                    ' so there is always exactly one trailing comma to remove.
                    TSql = Microsoft.VisualBasic.Left(TSql, Len(TSql) - 1)
                    ' Same seven-part key as the Insert, appended after the column list.
                    TSql &= " Where Ccode='" & SqlText(RstRslt(0).Fields(0).Value) & "' And Pcode='" & SqlText(RstRslt(0).Fields(1).Value) & "' And Jcode='" & SqlText(RstRslt(0).Fields(2).Value) & "' And Ecode='" & SqlText(RstRslt(0).Fields(3).Value) & "' And Oetos=" & CStr(RstRslt(0).Fields(4).Value) & " And Omonth=" & CStr(RstRslt(0).Fields(5).Value) & " And Oapod=" & CStr(RstRslt(0).Fields(6).Value)
                    MisCon.Execute(TSql, , ADODB.CommandTypeEnum.adCmdText)
                End If
                RstRslt(1).Close()
                RstRslt(0).MoveNext()
            Loop Until RstRslt(0).EOF
        End If
        RstRslt(0).Close()
        ProgBar.Value += 1 : System.Windows.Forms.Application.DoEvents()
        Lbl(1).Text = "Μεταφορά στοιχείων Α.Π.Δ. οικοδομικών έργων..."
        Lbl(1).Refresh()
        RstRslt(0).Open("Select * From OikApd Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", RestCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If RstRslt(0).RecordCount > 0 Then
            Rowcnt += RstRslt(0).RecordCount
            RstRslt(0).MoveFirst()
            Do
                ' OikApd holds Ecode in backup field 1 and Pcode and Jcode in fields 2 and 3,
                ' while the probe and the Insert list them as Pcode, Jcode, Ecode, so the field
                ' indexes are swapped to match. The key runs through AapdType, field 7.
                RstRslt(1).Open("Select Ccode From OikApd Where Ccode='" & SqlText(RstRslt(0).Fields(0).Value) & "' And Pcode='" & SqlText(RstRslt(0).Fields(2).Value) & "' And Jcode='" & SqlText(RstRslt(0).Fields(3).Value) & "' And Ecode='" & SqlText(RstRslt(0).Fields(1).Value) & "' And Aetos=" & CStr(RstRslt(0).Fields(4).Value) & " And Amonth=" & CStr(RstRslt(0).Fields(5).Value) & " And AapodType=" & CStr(RstRslt(0).Fields(6).Value) & " And AapdType=" & CStr(RstRslt(0).Fields(7).Value), MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If RstRslt(1).RecordCount <= 0 Then
                    ' Fields 8 to 12 are numeric; fields 13 to 16 (Apaket, Aapo, Aeos, Aika) are
                    ' quoted text.
                    MisCon.Execute("Insert Into OikApd (Ccode,Pcode,Jcode,Ecode,Aetos,Amonth,AapodType,AapdType,Adays,Ahmer,Aapod,AergazAx,AergodAx,Apaket,Aapo,Aeos,Aika) Values ('" & SqlText(RstRslt(0).Fields(0).Value) & "','" & SqlText(RstRslt(0).Fields(2).Value) & "','" & SqlText(RstRslt(0).Fields(3).Value) & "','" & SqlText(RstRslt(0).Fields(1).Value) & "'," & CStr(RstRslt(0).Fields(4).Value) & "," & CStr(RstRslt(0).Fields(5).Value) & "," & CStr(RstRslt(0).Fields(6).Value) & "," & CStr(RstRslt(0).Fields(7).Value) & "," & CStr(RstRslt(0).Fields(8).Value) & "," & CStr(RstRslt(0).Fields(9).Value) & "," & CStr(RstRslt(0).Fields(10).Value) & "," & CStr(RstRslt(0).Fields(11).Value) & "," & CStr(RstRslt(0).Fields(12).Value) & ",'" & SqlText(RstRslt(0).Fields(13).Value) & "','" & SqlText(RstRslt(0).Fields(14).Value) & "','" & SqlText(RstRslt(0).Fields(15).Value) & "','" & SqlText(RstRslt(0).Fields(16).Value) & "')", , ADODB.CommandTypeEnum.adCmdText)
                End If
                RstRslt(1).Close()
                RstRslt(0).MoveNext()
            Loop Until RstRslt(0).EOF
        End If
        RstRslt(0).Close()
        ProgBar.Value += 1 : System.Windows.Forms.Application.DoEvents()
        Lbl(1).Text = "Μεταφορά οικοδομικών έργων..."
        Lbl(1).Refresh()
        RstRslt(0).Open("Select * From Project Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", RestCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If RstRslt(0).RecordCount > 0 Then
            Rowcnt += RstRslt(0).RecordCount
            RstRslt(0).MoveFirst()
            Do
                ' Project rows are keyed by company and Pcode only, so a project already in MisCon
                ' keeps its current details even if the backup's differ.
                RstRslt(1).Open("Select Ccode From Project Where Ccode='" & SqlText(RstRslt(0).Fields(0).Value) & "' And Pcode='" & SqlText(RstRslt(0).Fields(1).Value) & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If RstRslt(1).RecordCount <= 0 Then
                    ' Fields 0 to 20 and 31 to 32 are quoted text; Fensima0 to Fensima9 take
                    ' fields 21 to 30 concatenated as raw values, with no CStr and no quotes.
                    MisCon.Execute("Insert Into Project (Ccode,Pcode,Pper,Plog,PapdPer1,PapdPer2,Pamoe,Pika,Ppar,Podos,Ptk,Ppolh,Aepon,Aonoma,Apatera,Aodos,Atk,Apolh,Amhtroo,Aafm,Faseis,Fensima0,Fensima1,Fensima2,Fensima3,Fensima4,Fensima5,Fensima6,Fensima7,Fensima8,Fensima9,PikaCode,PikaPass) Values ('" & SqlText(RstRslt(0).Fields(0).Value) & "','" & SqlText(RstRslt(0).Fields(1).Value) & "','" & SqlText(RstRslt(0).Fields(2).Value) & "','" & SqlText(RstRslt(0).Fields(3).Value) & "','" & SqlText(RstRslt(0).Fields(4).Value) & "','" & SqlText(RstRslt(0).Fields(5).Value) & "','" & SqlText(RstRslt(0).Fields(6).Value) & "','" & SqlText(RstRslt(0).Fields(7).Value) & "','" & SqlText(RstRslt(0).Fields(8).Value) & "','" & SqlText(RstRslt(0).Fields(9).Value) & "','" & SqlText(RstRslt(0).Fields(10).Value) & "','" & SqlText(RstRslt(0).Fields(11).Value) & "','" & SqlText(RstRslt(0).Fields(12).Value) & "','" & SqlText(RstRslt(0).Fields(13).Value) & "','" & SqlText(RstRslt(0).Fields(14).Value) & "','" & SqlText(RstRslt(0).Fields(15).Value) & "','" & SqlText(RstRslt(0).Fields(16).Value) & "','" & SqlText(RstRslt(0).Fields(17).Value) & "','" & SqlText(RstRslt(0).Fields(18).Value) & "','" & SqlText(RstRslt(0).Fields(19).Value) & "','" & SqlText(RstRslt(0).Fields(20).Value) & "'," & RstRslt(0).Fields(21).Value & "," & RstRslt(0).Fields(22).Value & "," & RstRslt(0).Fields(23).Value & "," & RstRslt(0).Fields(24).Value & "," & RstRslt(0).Fields(25).Value & "," & RstRslt(0).Fields(26).Value & "," & RstRslt(0).Fields(27).Value & "," & RstRslt(0).Fields(28).Value & "," & RstRslt(0).Fields(29).Value & "," & RstRslt(0).Fields(30).Value & ",'" & SqlText(RstRslt(0).Fields(31).Value) & "','" & SqlText(RstRslt(0).Fields(32).Value) & "')", , ADODB.CommandTypeEnum.adCmdText)
                End If
                RstRslt(1).Close()
                RstRslt(0).MoveNext()
            Loop Until RstRslt(0).EOF
        End If
        RstRslt(0).Close()
        ProgBar.Value += 1 : System.Windows.Forms.Application.DoEvents()
        Lbl(1).Text = "Μεταφορά φάσεων οικοδομικών έργων...."
        Lbl(1).Refresh()
        ' Jobs is read without a company filter, so every job in the backup is considered; it is
        ' keyed by Jcode alone, and an existing Jcode is skipped whichever company is being
        ' restored.
        RstRslt(0).Open("Select * From Jobs", RestCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If RstRslt(0).RecordCount > 0 Then
            Rowcnt += RstRslt(0).RecordCount
            RstRslt(0).MoveFirst()
            Do
                RstRslt(1).Open("Select Jcode From Jobs Where Jcode='" & SqlText(RstRslt(0).Fields(0).Value) & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If RstRslt(1).RecordCount <= 0 Then
                    ' Only Jcode and Jper are copied for a new job.
                    MisCon.Execute("Insert Into Jobs (Jcode,Jper) Values ('" & SqlText(RstRslt(0).Fields(0).Value) & "','" & SqlText(RstRslt(0).Fields(1).Value) & "')", , ADODB.CommandTypeEnum.adCmdText)
                End If
                RstRslt(1).Close()
                RstRslt(0).MoveNext()
            Loop Until RstRslt(0).EOF
        End If
        RstRslt(0).Close()
        ProgBar.Value += 1 : System.Windows.Forms.Application.DoEvents()
        Lbl(1).Text = "Μεταφορά τμημάτων κυλιομένων ωραρίων...."
        Lbl(1).Refresh()
        RstRslt(0).Open("Select * From Tmima Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", RestCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If RstRslt(0).RecordCount > 0 Then
            Rowcnt += RstRslt(0).RecordCount
            RstRslt(0).MoveFirst()
            Do
                ' Tmima is keyed by company and TmCod; TmimaDet, Kyliom1 and Kyliom2 below also
                ' use TmCod as part of their keys.
                RstRslt(1).Open("Select Ccode From Tmima Where Ccode='" & SqlText(RstRslt(0).Fields(0).Value) & "' And TmCod='" & SqlText(RstRslt(0).Fields(1).Value) & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If RstRslt(1).RecordCount <= 0 Then
                    ' Twenty-two columns from fields 0 to 21 in order; TmcDays through TmEpil
                    ' (fields 3 to 6), TmAuto and TmEnhm (17 and 18) and TmEnerg (21) are numeric,
                    ' the rest quoted.
                    MisCon.Execute("Insert Into Tmima (Ccode,TmCod,Tmper,TmcDays,TmeDays,TmBard,TmEpil,TmaOra1,TmaOra2,TmaOra3,TmaOra4,TmaOra5,TmeOra1,TmeOra2,TmeOra3,TmeOra4,TmeOra5,TmAuto,TmEnhm,TmdCom,TmdErg,TmEnerg) Values ('" & SqlText(RstRslt(0).Fields(0).Value) & "','" & SqlText(RstRslt(0).Fields(1).Value) & "','" & SqlText(RstRslt(0).Fields(2).Value) & "'," & CStr(RstRslt(0).Fields(3).Value) & "," & CStr(RstRslt(0).Fields(4).Value) & "," & CStr(RstRslt(0).Fields(5).Value) & "," & CStr(RstRslt(0).Fields(6).Value) & ",'" & SqlText(RstRslt(0).Fields(7).Value) & "','" & SqlText(RstRslt(0).Fields(8).Value) & "','" & SqlText(RstRslt(0).Fields(9).Value) & "','" & SqlText(RstRslt(0).Fields(10).Value) & "','" & SqlText(RstRslt(0).Fields(11).Value) & "','" & SqlText(RstRslt(0).Fields(12).Value) & "','" & SqlText(RstRslt(0).Fields(13).Value) & "','" & SqlText(RstRslt(0).Fields(14).Value) & "','" & SqlText(RstRslt(0).Fields(15).Value) & "','" & SqlText(RstRslt(0).Fields(16).Value) & "'," & CStr(RstRslt(0).Fields(17).Value) & "," & CStr(RstRslt(0).Fields(18).Value) & ",'" & SqlText(RstRslt(0).Fields(19).Value) & "','" & SqlText(RstRslt(0).Fields(20).Value) & "'," & CStr(RstRslt(0).Fields(21).Value) & ")", , ADODB.CommandTypeEnum.adCmdText)
                End If
                RstRslt(1).Close()
                RstRslt(0).MoveNext()
            Loop Until RstRslt(0).EOF
        End If
        RstRslt(0).Close()
        ProgBar.Value += 1 : System.Windows.Forms.Application.DoEvents()
        Lbl(1).Text = "Μεταφορά details κυλιομένων ωραρίων...."
        Lbl(1).Refresh()
        RstRslt(0).Open("Select * From TmimaDet Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", RestCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If RstRslt(0).RecordCount > 0 Then
            Rowcnt += RstRslt(0).RecordCount
            RstRslt(0).MoveFirst()
            Do
                ' TmimaDet key: company, TmCod, numeric TmBardNo (field 2) and employee (field 3);
                ' the Insert writes only these four key columns, so a match leaves nothing else to
                ' copy.
                RstRslt(1).Open("Select Ccode From TmimaDet Where Ccode='" & SqlText(RstRslt(0).Fields(0).Value) & "' And TmCod='" & SqlText(RstRslt(0).Fields(1).Value) & "' And TmBardNo=" & CStr(RstRslt(0).Fields(2).Value) & " And Ecode='" & SqlText(RstRslt(0).Fields(3).Value) & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If RstRslt(1).RecordCount <= 0 Then
                    MisCon.Execute("Insert Into TmimaDet (Ccode,TmCod,TmBardNo,Ecode) Values ('" & SqlText(RstRslt(0).Fields(0).Value) & "','" & SqlText(RstRslt(0).Fields(1).Value) & "'," & CStr(RstRslt(0).Fields(2).Value) & ",'" & SqlText(RstRslt(0).Fields(3).Value) & "')", , ADODB.CommandTypeEnum.adCmdText)
                End If
                RstRslt(1).Close()
                RstRslt(0).MoveNext()
            Loop Until RstRslt(0).EOF
        End If
        RstRslt(0).Close()
        ProgBar.Value += 1 : System.Windows.Forms.Application.DoEvents()
        Lbl(1).Text = "Μεταφορά κυλιομένων ωραρίων...."
        Lbl(1).Refresh()
        RstRslt(0).Open("Select * From Kyliom1 Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", RestCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If RstRslt(0).RecordCount > 0 Then
            Rowcnt += RstRslt(0).RecordCount
            RstRslt(0).MoveFirst()
            Do
                ' Kyliom1 key: company, TmCod and Kdate compared as quoted text; Kprg, field 3, is
                ' the only other column copied.
                RstRslt(1).Open("Select Ccode From Kyliom1 Where Ccode='" & SqlText(RstRslt(0).Fields(0).Value) & "' And TmCod='" & SqlText(RstRslt(0).Fields(1).Value) & "' And Kdate='" & SqlText(RstRslt(0).Fields(2).Value) & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If RstRslt(1).RecordCount <= 0 Then
                    MisCon.Execute("Insert Into Kyliom1 (Ccode,TmCod,Kdate,Kprg) Values ('" & SqlText(RstRslt(0).Fields(0).Value) & "','" & SqlText(RstRslt(0).Fields(1).Value) & "','" & SqlText(RstRslt(0).Fields(2).Value) & "','" & SqlText(RstRslt(0).Fields(3).Value) & "')", , ADODB.CommandTypeEnum.adCmdText)
                End If
                RstRslt(1).Close()
                RstRslt(0).MoveNext()
            Loop Until RstRslt(0).EOF
        End If
        RstRslt(0).Close()
        ProgBar.Value += 1 : System.Windows.Forms.Application.DoEvents()
        ' The label text repeats the Kyliom1 step's text, so the user sees no change between the
        ' two tables.
        Lbl(1).Text = "Μεταφορά κυλιομένων ωραρίων...."
        Lbl(1).Refresh()
        RstRslt(0).Open("Select * From Kyliom2 Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", RestCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If RstRslt(0).RecordCount > 0 Then
            Rowcnt += RstRslt(0).RecordCount
            RstRslt(0).MoveFirst()
            Do
                ' Kyliom2 key: company, TmCod, employee and numeric year Kyear; the twelve columns
                ' Kprg01 to Kprg12 come from fields 4 to 15 as quoted text.
                RstRslt(1).Open("Select Ccode From Kyliom2 Where Ccode='" & SqlText(RstRslt(0).Fields(0).Value) & "' And TmCod='" & SqlText(RstRslt(0).Fields(1).Value) & "' And Ecode='" & SqlText(RstRslt(0).Fields(2).Value) & "' And Kyear=" & CStr(RstRslt(0).Fields(3).Value), MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If RstRslt(1).RecordCount <= 0 Then
                    MisCon.Execute("Insert Into Kyliom2 (Ccode,TmCod,Ecode,Kyear,Kprg01,Kprg02,Kprg03,Kprg04,Kprg05,Kprg06,Kprg07,Kprg08,Kprg09,Kprg10,Kprg11,Kprg12) Values ('" & SqlText(RstRslt(0).Fields(0).Value) & "','" & SqlText(RstRslt(0).Fields(1).Value) & "','" & SqlText(RstRslt(0).Fields(2).Value) & "'," & CStr(RstRslt(0).Fields(3).Value) & ",'" & SqlText(RstRslt(0).Fields(4).Value) & "','" & SqlText(RstRslt(0).Fields(5).Value) & "','" & SqlText(RstRslt(0).Fields(6).Value) & "','" & SqlText(RstRslt(0).Fields(7).Value) & "','" & SqlText(RstRslt(0).Fields(8).Value) & "','" & SqlText(RstRslt(0).Fields(9).Value) & "','" & SqlText(RstRslt(0).Fields(10).Value) & "','" & SqlText(RstRslt(0).Fields(11).Value) & "','" & SqlText(RstRslt(0).Fields(12).Value) & "','" & SqlText(RstRslt(0).Fields(13).Value) & "','" & SqlText(RstRslt(0).Fields(14).Value) & "','" & SqlText(RstRslt(0).Fields(15).Value) & "')", , ADODB.CommandTypeEnum.adCmdText)
                End If
                RstRslt(1).Close()
                RstRslt(0).MoveNext()
            Loop Until RstRslt(0).EOF
        End If
        RstRslt(0).Close()
        ' Final step of the restore chain; RestAllCmp reads Rowcnt once this returns and then
        ' clears the label and the bar.
        ProgBar.Value += 1 : System.Windows.Forms.Application.DoEvents()
    End Sub
End Class
