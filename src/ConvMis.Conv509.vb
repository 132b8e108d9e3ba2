' Upgrades an existing database to schema version 5.10 by running a fixed series of statements on
' the shared connection MisCon. It first ensures an ErgTxt folder exists beside the executable. It
' then adds or widens columns using one of two type vocabularies chosen by Appl.AccSql, fills the
' new columns with zero or empty defaults, and registers six ProgOaed program codes. If Params has
' no 2018 row, it clones the 2017 row into one. Every failing statement is skipped by the error
' handler, so the routine runs to the end and always records version 5.10 in Appl.PrgVer.
Imports ADODB
Imports System.Math
Imports Microsoft.Office.Interop.Excel
Imports Excel = Microsoft.Office.Interop.Excel

Partial Module ConvMis

    ''' <summary>
    ''' Statement order matters: the columns must be added before the Update statements at the end
    ''' of the DDL block can fill them.
    ''' </summary>
    Private Sub Conv509()
        Dim rs As New Recordset
        ' Any error jumps to ErrHandler, which resumes at the statement after the one that failed.
        ' One bad statement therefore never stops the later ones.
        On Error GoTo ErrHandler
        ' Dir with vbDirectory returns an empty string when the folder is missing, so MkDir runs
        ' only on the first call.
        If Dir(My.Application.Info.DirectoryPath & "\ErgTxt", vbDirectory) = "" Then
            MkDir(My.Application.Info.DirectoryPath & "\ErgTxt")
        End If
        ' Both branches make the same schema changes. When AccSql is 0 they use
        ' text/byte/integer/long types and ADD COLUMN; otherwise they use
        ' char/tinyint/smallint/int and a bare ADD.
        If Appl.AccSql = 0 Then
            MisCon.Execute("ALTER TABLE ErgAdia ADD COLUMN Days integer", , CommandTypeEnum.adCmdText)
            MisCon.Execute("ALTER TABLE ErgDates ADD COLUMN ApolTyp byte", , CommandTypeEnum.adCmdText)
            MisCon.Execute("ALTER TABLE ErgDates ADD COLUMN Sxol text(50)", , CommandTypeEnum.adCmdText)
            MisCon.Execute("ALTER TABLE ErgRest Alter COLUMN FlnameAn text(50)", , CommandTypeEnum.adCmdText)
            MisCon.Execute("ALTER TABLE ErgRest Alter COLUMN FlnameAp text(50)", , CommandTypeEnum.adCmdText)
            MisCon.Execute("ALTER TABLE ErgRest Alter COLUMN FlnameTr text(50)", , CommandTypeEnum.adCmdText)
            MisCon.Execute("ALTER TABLE ErgRest Alter COLUMN FlnameNe text(50)", , CommandTypeEnum.adCmdText)
            MisCon.Execute("ALTER TABLE ErgRest Alter COLUMN ProgCode text(10)", , CommandTypeEnum.adCmdText)
            ' One statement adds six ErgRest columns; the other branch adds the same six.
            MisCon.Execute("ALTER TABLE ErgRest ADD COLUMN AmKae text(186),Ekat text(6),Ebathmos text(6),Ebic text(8),Esymb byte,AmCode text(93)", , CommandTypeEnum.adCmdText)
            MisCon.Execute("ALTER TABLE Orario ADD COLUMN OdialOres text(70)", , CommandTypeEnum.adCmdText)
            MisCon.Execute("ALTER TABLE ProgOaed Alter COLUMN ProgCode text(10)", , CommandTypeEnum.adCmdText)
            MisCon.Execute("ALTER TABLE CompRest ADD COLUMN Cid text(10),ClogTrap text(112)", , CommandTypeEnum.adCmdText)
            MisCon.Execute("ALTER TABLE Tam ADD COLUMN KrKae text(6), KrCode long", , CommandTypeEnum.adCmdText)
        Else
            ' Days is smallint here, matching the other branch's integer.
            MisCon.Execute("ALTER TABLE ErgAdia ADD Days smallint", , CommandTypeEnum.adCmdText)
            MisCon.Execute("ALTER TABLE ErgDates ADD ApolTyp tinyint", , CommandTypeEnum.adCmdText)
            MisCon.Execute("ALTER TABLE ErgDates ADD Sxol char(50)", , CommandTypeEnum.adCmdText)
            MisCon.Execute("ALTER TABLE ErgRest Alter COLUMN FlnameAn char(50)", , CommandTypeEnum.adCmdText)
            MisCon.Execute("ALTER TABLE ErgRest Alter COLUMN FlnameAp char(50)", , CommandTypeEnum.adCmdText)
            MisCon.Execute("ALTER TABLE ErgRest Alter COLUMN FlnameTr char(50)", , CommandTypeEnum.adCmdText)
            MisCon.Execute("ALTER TABLE ErgRest Alter COLUMN FlnameNe char(50)", , CommandTypeEnum.adCmdText)
            MisCon.Execute("ALTER TABLE ErgRest ADD AmKae char(186),Ekat char(6),Ebathmos char(6),Ebic char(8),Esymb tinyint,AmCode char(93)", , CommandTypeEnum.adCmdText)
            MisCon.Execute("ALTER TABLE ErgRest Alter COLUMN ProgCode char(10)", , CommandTypeEnum.adCmdText)
            MisCon.Execute("ALTER TABLE Orario ADD OdialOres char(70)", , CommandTypeEnum.adCmdText)
            ' The unique index Idx covers ProgCode, so it is dropped before the column is altered
            ' and rebuilt right after. The ProgCode values must stay distinct for the rebuild to
            ' succeed.
            MisCon.Execute("Drop Index ProgOaed.Idx")
            MisCon.Execute("ALTER TABLE ProgOaed Alter COLUMN ProgCode char(10)", , CommandTypeEnum.adCmdText)
            MisCon.Execute("CREATE UNIQUE INDEX Idx ON ProgOaed (ProgCode ASC)", , CommandTypeEnum.adCmdText)
            MisCon.Execute("ALTER TABLE CompRest ADD Cid char(10), ClogTrap char(112)", , CommandTypeEnum.adCmdText)
            MisCon.Execute("ALTER TABLE Tam ADD KrKae char(6), KrCode int", , CommandTypeEnum.adCmdText)
        End If
        ' New columns start out Null in existing rows. These updates give every row a 0 or
        ' empty-string value, so later reads need no Null handling.
        MisCon.Execute("Update ErgAdia Set Days=0", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Update ErgDates Set ApolTyp=0,Sxol=''", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Update Orario Set OdialOres=''", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Update CompRest Set Cid='',ClogTrap=''", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Update Tam Set KrKae='',KrCode=0", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Update ErgRest Set Amkae='',Ekat='',Ebathmos='',Ebic='',Esymb=0,AmCode=''", , CommandTypeEnum.adCmdText)
        ' These rows register program codes with their descriptions. If a code already exists, the
        ' unique index rejects the insert and the error handler skips it, so running the routine
        ' twice adds nothing.
        MisCon.Execute("Insert Into ProgOaed (ProgCode,ProgPer) Values ('363201-19','ΕΙΔΙΚΟ ΠΡ. ΑΠΑΣΧΟΛΗΣΗΣ 4000 ΜΑΚΡΟΧΡΟΝΙΑ ΑΝΕΡΓΩΝ ΣΤΟ ΔΗΜΟΣΙΟ ΤΟΜΕΑ ΤΗΣ ΥΓΕΙΑΣ, ΤΟΥ ΑΡ.64 Ν.4430/2016')", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into ProgOaed (ProgCode,ProgPer) Values ('363222-113','ΠΡΌΓΡΑΜΜΑ ΕΠΙΧΟΡΉΓΗΣΗ ΕΠΙΧΕΙΡΉΣΕΩΝ ΓΙΑ ΤΗΝ ΑΠΑΣΧΌΛΗΣΗ 15.000 ΑΤΌΜΩΝ ΠΟΥ ΒΡΊΣΚΟΝΤΑΙ ΣΕ ΙΔΙΑΊΤΕΡΑ ΜΕΙΟΝΕΚΤΙΚΉ ΘΈΣΗ ΆΝΩ ΤΩΝ 50 ΕΤΏΝ')", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into ProgOaed (ProgCode,ProgPer) Values ('363222-114','ΠΡ. ΕΠΙΧ. ΕΠΙΧ. ΜΕ ΠΡΟΣΩΠΙΚΟ ΑΝΩ ΤΩΝ 20 ΘΕΣΕΩΝ ΠΛΗΡΟΥΣ ΑΠΑΣΧΟΛΗΣΗΣ ΓΙΑ ΤΗ ΠΡΟΣΛΗΨΗ 5000 ΑΝΕΡΓΩΝ ΠΟΥ ΒΡΙΣΚΟΝΤΑΙ ΣΕ ΜΕΙΟΝΕΚΤΙΚΗ ΘΕΣΗ ΗΛΙΚΙΑΣ ΑΝΩ ΤΩΝ 50 ΕΤΩΝ')", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into ProgOaed (ProgCode,ProgPer) Values ('363222-115','ΠΡ. ΕΠΙΧ. ΕΠΙΧ. ΜΕ ΠΡΟΣΩΠΙΚΟ ΕΩΣ 20 ΘΕΣΕΩΝ ΠΛΗΡΟΥΣ ΑΠΑΣΧΟΛΗΣΗΣ ΓΙΑ ΤΗ ΠΡΟΣΛΗΨΗ 10000 ΑΝΕΡΓΩΝ ΗΛΙΚΙΑΣ ΑΝΩ ΤΩΝ 50 ΕΤΩΝ')", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into ProgOaed (ProgCode,ProgPer) Values ('363222-116','ΠΡ. ΕΠΙΧ. ΕΠΙΧ. ΓΙΑ ΤΗ ΠΡΟΣΛΗΨΗ 10.000 ΑΝΕΡΓΩΝ ΗΛΙΚΙΑΣ 30-49 ΕΤΩΝ')", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Insert Into ProgOaed (ProgCode,ProgPer) Values ('363222-121','ΠΡ. ΕΠΙΧ. ΕΠΙΧ. ΚΑΙ ΓΕΝΙΚΑ ΕΡΓΟΔΟΤΩΝ ΓΙΑ ΤΗΝ ΑΠΑΣΧΟΛΗΣΗ 10000 ΔΙΚΑΙΟΥΧΩΝ ΕΠΙΤΑΓΗΣ ΕΠΑΝΕΝΤΑΞΗΣ ΣΤΗΝ ΑΓΟΡΑ ΕΡΓΑΣΙΑΣ')", , CommandTypeEnum.adCmdText)
        ' i is a Byte, which is wide enough for the 0 to 29 loop counters below.
        Dim sinstr As String, i As Byte
        ' A keyset cursor gives a true RecordCount, so comparing it with zero reliably tells
        ' whether a 2018 row already exists.
        rs.Open("Select * From Params Where Etos=2018", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If rs.RecordCount <= 0 Then
            rs.Close()
            ' With no 2018 row, the 2017 row, if there is one, becomes the template for 2018.
            rs.Open("Select * From Params Where Etos=2017", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            If rs.RecordCount > 0 Then
                ' Values are taken by ordinal field position, not by name. Each target column is
                ' paired with a fixed source index, for example Klimaka6 comes from field 100 and
                ' KlimSyn6 from field 103. ExodLekt, from field 123, is the only quoted value; its
                ' single quotes are doubled so the text literal stays valid.
                sinstr = "Insert Into Params (Etos,ExodLekt,Klimaka1,Klimaka2,Klimaka3,Klimaka4,Klimaka5,Klimaka6,Klimaka7,Klimaka8,Klimaka9,Klimaka10,KlimSyn1,KlimSyn2,KlimSyn3,KlimSyn4,KlimSyn5,KlimSyn6,KlimSyn7,KlimSyn8,KlimSyn9,KlimSyn10,PosFor,PosEkp,HmAxia,HmPos,EEE1,EEE2,EEE3,EEE4,EEE5,EEE6,RedEis,RedMisth,RedEtos,XarPos1," &
                "XarPos2,XarPos3,Tekna1,Tekna2,Tekna3,Tekna4,LockEtos,LockMon,ApalFor,EEEmon,Klashmon,Yper0,Yper1,Yper2,Yper3,Klash01,Klash02,Klash03,Klash04,Klash05,Klash06,Klash07,Klash08,Klash09,Klash10,Klash11,Klash12,Klash13,Klash14,Klash15,Klash16,Klash17,Klash18,Klash19,Klash20,Klash21,Klash22,Klash23,Klash24,Klash25,Klash26,Klash27," &
                "Klash28,Klash29,Klash30,Klash31,Klash32,Klash33,Klash34,Klash35,Klash36,Klash37,Klash38,Klash39,Klash40,Klash41,Klash42,Klash43,Klash44,Klash45,Klash46,Klash47,Klash48,Klash49,Klash50,Klash51,Klash52,Klash53,Klash54,Klash55,Klash56,Klash57,Klash58,Klash59,Klash60,ApalFor1,ApalFor2,ApalFor3,ApalPos,ApalPos1,ApalPos2," &
                "ApalPos3,EEE7,EEE8,EEE9,EEE10,EEE11,EEE12) Values (" & 2018 & ",'" & Replace(CStr(rs.Fields(123).Value), "'", "''") & "'," & CStr(rs.Fields(1).Value) & "," & CStr(rs.Fields(2).Value) & "," & CStr(rs.Fields(3).Value) & "," & CStr(rs.Fields(4).Value) & "," & CStr(rs.Fields(5).Value) & "," & CStr(rs.Fields(100).Value) & "," & CStr(rs.Fields(101).Value) & "," & CStr(rs.Fields(102).Value) & "," & CStr(rs.Fields(106).Value) & "," & CStr(rs.Fields(107).Value) & "," _
                & CStr(rs.Fields(6).Value) & "," & CStr(rs.Fields(7).Value) & "," & CStr(rs.Fields(8).Value) & "," & CStr(rs.Fields(9).Value) & "," & CStr(rs.Fields(10).Value) & "," & CStr(rs.Fields(103).Value) & "," & CStr(rs.Fields(104).Value) & "," & CStr(rs.Fields(105).Value) & "," & CStr(rs.Fields(108).Value) & "," & CStr(rs.Fields(109).Value) & "," & CStr(rs.Fields(11).Value) _
                & ",0," & CStr(rs.Fields(13).Value) & "," & CStr(rs.Fields(14).Value) & "," & CStr(rs.Fields(15).Value) & "," & CStr(rs.Fields(16).Value) & "," & CStr(rs.Fields(17).Value) & "," & CStr(rs.Fields(91).Value) & "," & CStr(rs.Fields(92).Value) & "," & CStr(rs.Fields(93).Value) & "," & CStr(rs.Fields(18).Value) & "," & CStr(rs.Fields(19).Value) & "," & Trim(rs.Fields(20).Value) _
                & "," & CStr(rs.Fields(21).Value) & "," & CStr(rs.Fields(22).Value) & "," & CStr(rs.Fields(23).Value) & "," & CStr(rs.Fields(24).Value) & "," & CStr(rs.Fields(25).Value) & "," & CStr(rs.Fields(26).Value) & "," & CStr(rs.Fields(27).Value) & "," & Trim(rs.Fields(28).Value) & "," & CStr(rs.Fields(29).Value) & "," & CStr(rs.Fields(60).Value) _
                & "," & CStr(rs.Fields(94).Value) & "," & CStr(rs.Fields(95).Value) & "," & CStr(rs.Fields(96).Value) & "," & CStr(rs.Fields(97).Value) & "," & CStr(rs.Fields(98).Value) & "," & CStr(rs.Fields(99).Value)

                ' Klash01 to Klash30 come from fields 30 to 59. When i is 0, field 30 is read.
                For i = 0 To 29
                    sinstr = sinstr & "," & CStr(rs.Fields(i + 30).Value)
                Next
                ' Klash31 to Klash60 come from fields 61 to 90, skipping field 60, which already
                ' went to ApalFor.
                For i = 0 To 29
                    sinstr = sinstr & "," & CStr(rs.Fields(i + 61).Value)
                Next
                ' Fields 110 to 122 fill, in order, ApalFor1 to ApalFor3, ApalPos, ApalPos1 to
                ' ApalPos3 and EEE7 to EEE12. That makes 124 values for the 124 listed columns.
                sinstr = sinstr & "," & CStr(rs.Fields(110).Value) & "," & CStr(rs.Fields(111).Value) & "," & CStr(rs.Fields(112).Value) & "," & CStr(rs.Fields(113).Value) & "," & CStr(rs.Fields(114).Value) & "," & CStr(rs.Fields(115).Value) & "," & CStr(rs.Fields(116).Value) _
                    & "," & CStr(rs.Fields(117).Value) & "," & CStr(rs.Fields(118).Value) & "," & CStr(rs.Fields(119).Value) & "," & CStr(rs.Fields(120).Value) & "," & CStr(rs.Fields(121).Value) & "," & CStr(rs.Fields(122).Value)
                sinstr = sinstr & ")"
                MisCon.Execute(sinstr, , CommandTypeEnum.adCmdText)
            End If
        End If
        ' This closes whichever recordset is open at this point: the 2018 query when it found
        ' rows, otherwise the 2017 query.
        rs.Close()
        ' The version is set even when earlier statements failed and were skipped, because the
        ' handler always resumes.
        Appl.PrgVer = "5.10"
        rs = Nothing
        Exit Sub
ErrHandler:
        ' Errors with code &H80040E14 are skipped silently. Any other error is shown with its
        ' number and description before execution continues with the next statement.
        If Err.Number <> &H80040E14 Then MsgBox(Err.Number & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        Resume Next
    End Sub

End Module
