' Upgrades the database one version at a time: each routine applies its change through the shared
' MisCon connection and then sets Appl.PrgVer to the next version string. Conv385 copies the
' Params row whose Etos is 2014 into a new row with Etos 2015, unless a 2015 row already exists.
' Conv386 adds two ProgOaed rows. Conv388 and Conv389 each add a column, to ErgIst and Company
' respectively, choosing the ALTER syntax by Appl.AccSql, and then blank it. Every routine's error
' handler resumes at the next statement, so a failing statement does not stop the version update.
Partial Module ConvMis

    Private Sub Conv385()

        Dim rsCon As ADODB.Recordset
        Dim stx As String
        Dim sti As Byte

        rsCon = New ADODB.Recordset

        On Error GoTo ConvErr

        ' The keyset cursor gives a usable RecordCount, and a count above zero means the 2015 row
        ' is already there, so nothing is copied.
        rsCon.Open("Select * From Params Where Etos=2015", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)

        If rsCon.RecordCount > 0 Then

        Else

            rsCon.Close()
            ' The recordset is closed first because it cannot be reopened while still open.
            rsCon.Open("Select * From Params Where Etos=2014", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)

            If rsCon.RecordCount > 0 Then

                ' Source fields are read by position and do not follow the column order here. Etos
                ' is set to 2015 rather than copied. Klimaka6 to Klimaka8 come from fields 100 to
                ' 102, Klimaka9 and Klimaka10 from fields 106 and 107, and KlimSyn6 to KlimSyn10
                ' from fields 103 to 105, 108 and 109. Values are joined without quotes, and only
                ' fields 20 and 28 are trimmed.
                stx = "Insert Into Params (Etos,Klimaka1,Klimaka2,Klimaka3,Klimaka4,Klimaka5,Klimaka6,Klimaka7,Klimaka8,Klimaka9,Klimaka10,KlimSyn1,KlimSyn2,KlimSyn3,KlimSyn4,KlimSyn5,KlimSyn6,KlimSyn7,KlimSyn8,KlimSyn9,KlimSyn10,PosFor," & _
                                         "PosEkp,HmAxia,HmPos,EEE1,EEE2,EEE3,EEE4,EEE5,EEE6,RedEis,RedMisth,RedEtos,XarPos1,XarPos2,XarPos3,Tekna1,Tekna2,Tekna3,Tekna4,LockEtos,LockMon,ApalFor,EEEmon,Klashmon,Yper0,Yper1," & _
                                         "Yper2,Yper3,Klash01,Klash02,Klash03,Klash04,Klash05,Klash06,Klash07,Klash08,Klash09,Klash10,Klash11,Klash12,Klash13,Klash14,Klash15,Klash16,Klash17,Klash18,Klash19,Klash20,Klash21,Klash22,Klash23,Klash24,Klash25,Klash26,Klash27,Klash28,Klash29,Klash30,Klash31,Klash32,Klash33,Klash34,Klash35,Klash36," & _
                                         "Klash37,Klash38,Klash39,Klash40,Klash41,Klash42,Klash43,Klash44,Klash45,Klash46,Klash47,Klash48,Klash49,Klash50,Klash51,Klash52,Klash53,Klash54,Klash55,Klash56,Klash57,Klash58,Klash59,Klash60,ApalFor1,ApalFor2,ApalFor3,ApalPos,ApalPos1,ApalPos2,ApalPos3,EEE7,EEE8,EEE9,EEE10,EEE11,EEE12) Values (" & _
                                          CStr(2015) & "," & CStr(rsCon.Fields(1).Value) & "," & CStr(rsCon.Fields(2).Value) & "," & CStr(rsCon.Fields(3).Value) & "," & CStr(rsCon.Fields(4).Value) & "," & CStr(rsCon.Fields(5).Value) & "," & CStr(rsCon.Fields(100).Value) & "," & CStr(rsCon.Fields(101).Value) & "," & _
                                          CStr(rsCon.Fields(102).Value) & "," & CStr(rsCon.Fields(106).Value) & "," & CStr(rsCon.Fields(107).Value) & "," & CStr(rsCon.Fields(6).Value) & "," & CStr(rsCon.Fields(7).Value) & "," & CStr(rsCon.Fields(8).Value) & "," & CStr(rsCon.Fields(9).Value) & "," & CStr(rsCon.Fields(10).Value) & "," & CStr(rsCon.Fields(103).Value) & "," & CStr(rsCon.Fields(104).Value) & "," & CStr(rsCon.Fields(105).Value) & "," & _
                                          CStr(rsCon.Fields(108).Value) & "," & CStr(rsCon.Fields(109).Value) & "," & CStr(rsCon.Fields(11).Value) & "," & CStr(rsCon.Fields(12).Value) & "," & CStr(rsCon.Fields(13).Value) & "," & CStr(rsCon.Fields(14).Value) & "," & CStr(rsCon.Fields(15).Value) & "," & CStr(rsCon.Fields(16).Value) & "," & CStr(rsCon.Fields(17).Value) & "," & CStr(rsCon.Fields(91).Value) & "," & CStr(rsCon.Fields(92).Value) & "," & _
                                          CStr(rsCon.Fields(93).Value) & "," & CStr(rsCon.Fields(18).Value) & "," & CStr(rsCon.Fields(19).Value) & "," & Trim(rsCon.Fields(20).Value) & "," & CStr(rsCon.Fields(21).Value) & "," & CStr(rsCon.Fields(22).Value) & "," & CStr(rsCon.Fields(23).Value) & "," & CStr(rsCon.Fields(24).Value) & "," & CStr(rsCon.Fields(25).Value) & "," & CStr(rsCon.Fields(26).Value) & "," & CStr(rsCon.Fields(27).Value) & "," & Trim(rsCon.Fields(28).Value) & "," & CStr(rsCon.Fields(29).Value) & "," & CStr(rsCon.Fields(60).Value) & "," & _
                                          CStr(rsCon.Fields(94).Value) & "," & CStr(rsCon.Fields(95).Value) & "," & CStr(rsCon.Fields(96).Value) & "," & CStr(rsCon.Fields(97).Value) & "," & CStr(rsCon.Fields(98).Value) & "," & CStr(rsCon.Fields(99).Value)
                ' Fields 30 to 59 fill Klash01 to Klash30; for example, sti 0 reads field 30 into
                ' Klash01.
                For sti = 0 To 29
                    stx = stx & "," & CStr(rsCon.Fields(sti + 30).Value)
                Next sti
                ' This loop starts at field 61 because field 60 was already used for ApalFor.
                ' Fields 61 to 90 fill Klash31 to Klash60.
                For sti = 0 To 29
                    stx = stx & "," & CStr(rsCon.Fields(sti + 61).Value)
                Next sti
                ' The thirteen fields 110 to 122 map in order onto ApalFor1 through EEE12,
                ' matching the last thirteen column names.
                stx = stx & "," & CStr(rsCon.Fields(110).Value) & "," & CStr(rsCon.Fields(111).Value) & "," & CStr(rsCon.Fields(112).Value) & "," & CStr(rsCon.Fields(113).Value) & "," & CStr(rsCon.Fields(114).Value) & "," & CStr(rsCon.Fields(115).Value) & "," & CStr(rsCon.Fields(116).Value) & "," & CStr(rsCon.Fields(117).Value) & "," & CStr(rsCon.Fields(118).Value) & "," & CStr(rsCon.Fields(119).Value) & "," & CStr(rsCon.Fields(120).Value) & "," & CStr(rsCon.Fields(121).Value) & "," & CStr(rsCon.Fields(122).Value)
                stx = stx & ")"
                MisCon.Execute(stx, , ADODB.CommandTypeEnum.adCmdText)
            End If

        End If

        ' Reached from both branches, so the recordset opened by either query is closed here.
        rsCon.Close()

        ' Set whether or not a row was inserted, including when no 2014 row exists.
        Appl.PrgVer = "3.86"

        rsCon = Nothing
        Exit Sub
ConvErr:
        ' Execution continues after the statement that raised the error, so the steps after it,
        ' including the version update, still run.
        Resume Next
        rsCon = Nothing

    End Sub

    Private Sub Conv386()

        On Error GoTo ConvErr


        ' ProgCode values are written as text literals. If an insert raises an error, the handler
        ' moves on to the next statement.
        MisCon.Execute("Insert Into ProgOaed (ProgCode,ProgPer) Values ('47','ΠΡ. ΕΠΙΧ. ΕΝΙΣΧΥΣΗ ΟΡΓΑΝ. ΙΚΑΝΟΤΗΤΑ ΓΣΕΒΕΕ, ΕΣΕΕ ΣΕΒ, ΣΕΤΕ')", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into ProgOaed (ProgCode,ProgPer) Values ('48','ΔΗΜ.ΠΡΟΣΚ.9/2014, ΠΡΟΣΛ.5.000 ΑΝΕΡΓΩΝ, 25-66 ΕΤΩΝ')", , ADODB.CommandTypeEnum.adCmdText)

        Appl.PrgVer = "3.87"
        Exit Sub
ConvErr:
        Resume Next
    End Sub

    Private Sub Conv388()
        On Error GoTo ConvErr

        ' When Appl.AccSql is 0, the Jet-style "ADD Column ... text(n)" form is used; otherwise
        ' "ADD ... char(n)" is used.
        If Appl.AccSql = 0 Then
            MisCon.Execute("ALTER TABLE ErgIst ADD Column Iorario text(4)", , ADODB.CommandTypeEnum.adCmdText)
        Else
            MisCon.Execute("ALTER TABLE ErgIst ADD Iorario char(4)", , ADODB.CommandTypeEnum.adCmdText)
        End If

        ' Existing rows get an empty string instead of keeping whatever the new column was given
        ' when it was added.
        MisCon.Execute("Update ErgIst Set Iorario=''", , ADODB.CommandTypeEnum.adCmdText)

        Appl.PrgVer = "3.89"
        Exit Sub
ConvErr:
        Resume Next
    End Sub

    Private Sub Conv389()
        On Error GoTo ConvErr

        If Appl.AccSql = 0 Then
            MisCon.Execute("ALTER TABLE Company ADD Column Cemail text(30)", , ADODB.CommandTypeEnum.adCmdText)
        Else
            MisCon.Execute("ALTER TABLE Company ADD Cemail char(30)", , ADODB.CommandTypeEnum.adCmdText)
        End If

        ' Same blanking as for Iorario, applied to every Company row.
        MisCon.Execute("Update Company Set Cemail=''", , ADODB.CommandTypeEnum.adCmdText)

        Appl.PrgVer = "3.90"
        Exit Sub
ConvErr:
        Resume Next
    End Sub

End Module
