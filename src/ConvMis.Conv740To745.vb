' Three database upgrade steps. Each one changes the schema or data over the shared MisCon
' connection, writes a version and the last five characters of Appl.SerialNo into GenParam, and
' then advances Appl.PrgVer. Appl.AccSql selects the SQL dialect: 0 takes text/short/long column
' types, and other values take char/smallint/int. Every step routes errors to Resume Next, so a
' failing statement is skipped and the statements after it still run. For example, adding a column
' or table that already exists fails without stopping the step.
Option Strict Off
Option Explicit On
Imports ADODB
Partial Module ConvMis
    Private Sub Conv740()
        On Error GoTo err_
        Dim Rs1 As New ADODB.Recordset
        Dim Sql1 As String
        Dim iii As Byte
        ' DkadEid is widened only when AccSql is exactly 1. Any other value skips the ALTER.
        If Appl.AccSql = 1 Then
            MisCon.Execute("ALTER TABLE Ergaz ALTER COLUMN DkadEid char(12)", , ADODB.CommandTypeEnum.adCmdText)
        End If

        ' Params holds one row per Etos year. A 2022 row is built only when none exists, so
        ' rerunning this step does not add a duplicate. A keyset cursor is used so that
        ' RecordCount reports a real count rather than -1.
        Rs1.Open("Select * From Params Where Etos=2022", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If Not (Rs1.RecordCount > 0) Then
            Rs1.Close()
            Rs1.Open("Select * From Params Where Etos=2021", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            If Rs1.RecordCount > 0 Then
                ' Source values are read by ordinal, not by name, so the 2021 row's physical
                ' column order must match these indexes. The insert order differs from the source
                ' order. Etos gets the literal 2022. ExodLekt through Pws come from fields 123–127
                ' as quoted strings with single quotes doubled. Port comes from 128, and Klimaka1
                ' comes from field 1. Yper2 receives the literal 150 instead of field 98. RedEtos
                ' and LockEtos are trimmed.
                Sql1 = "Insert Into Params (Etos,ExodLekt,Smtp,Uemail,Usr,Pws,Port,Klimaka1,Klimaka2,Klimaka3,Klimaka4,Klimaka5,Klimaka6,Klimaka7,Klimaka8,Klimaka9,Klimaka10,KlimSyn1,KlimSyn2,KlimSyn3,KlimSyn4,KlimSyn5,KlimSyn6,KlimSyn7,KlimSyn8,KlimSyn9,KlimSyn10,PosFor,PosEkp,HmAxia,HmPos,EEE1,EEE2,EEE3,EEE4,EEE5,EEE6,RedEis,RedMisth,RedEtos,XarPos1,XarPos2,XarPos3,Tekna1,Tekna2,Tekna3,Tekna4,LockEtos,LockMon,ApalFor,EEEmon,Klashmon,Yper0,Yper1,Yper2,Yper3,Klash01,Klash02,Klash03,Klash04,Klash05,Klash06,Klash07,Klash08,Klash09,Klash10,Klash11,Klash12,Klash13,Klash14,Klash15,Klash16,Klash17,Klash18,Klash19,Klash20,Klash21,Klash22,Klash23,Klash24,Klash25,Klash26,Klash27,Klash28,Klash29,Klash30,Klash31,Klash32,Klash33,Klash34,Klash35,Klash36,Klash37,Klash38,Klash39,Klash40,Klash41,Klash42,Klash43,Klash44,Klash45,Klash46,Klash47,Klash48,Klash49,Klash50,Klash51,Klash52,Klash53,Klash54,Klash55,Klash56,Klash57,Klash58,Klash59,Klash60,ApalFor1,ApalFor2,ApalFor3,ApalPos,ApalPos1,ApalPos2,ApalPos3,EEE7,EEE8,EEE9,EEE10,EEE11,EEE12) Values (" & 2022 & ",'" & Replace(Rs1.Fields(123).Value & "", "'", "''") & "','" & Replace(Rs1.Fields(124).Value & "", "'", "''") & "','" & Replace(Rs1.Fields(125).Value & "", "'", "''") & "','" & Replace(Rs1.Fields(126).Value & "", "'", "''") & "','" & Replace(Rs1.Fields(127).Value & "", "'", "''") & "'," & CStr(Rs1.Fields(128).Value) & "," & CStr(Rs1.Fields(1).Value) & "," & CStr(Rs1.Fields(2).Value) & "," & CStr(Rs1.Fields(3).Value) & "," & CStr(Rs1.Fields(4).Value) & "," & CStr(Rs1.Fields(5).Value) & "," & CStr(Rs1.Fields(100).Value) & "," & CStr(Rs1.Fields(101).Value) & "," & CStr(Rs1.Fields(102).Value) & "," & CStr(Rs1.Fields(106).Value) & "," & CStr(Rs1.Fields(107).Value) & "," & CStr(Rs1.Fields(6).Value) & "," & CStr(Rs1.Fields(7).Value) & "," & CStr(Rs1.Fields(8).Value) & "," & CStr(Rs1.Fields(9).Value) & "," & CStr(Rs1.Fields(10).Value) & "," & CStr(Rs1.Fields(103).Value) & "," & CStr(Rs1.Fields(104).Value) & "," & CStr(Rs1.Fields(105).Value) & "," & CStr(Rs1.Fields(108).Value) & "," & CStr(Rs1.Fields(109).Value) & "," & CStr(Rs1.Fields(11).Value) & "," & CStr(Rs1.Fields(12).Value) & "," & CStr(Rs1.Fields(13).Value) & "," & CStr(Rs1.Fields(14).Value) & "," & CStr(Rs1.Fields(15).Value) & "," & CStr(Rs1.Fields(16).Value) & "," & CStr(Rs1.Fields(17).Value) & "," & CStr(Rs1.Fields(91).Value) & "," & CStr(Rs1.Fields(92).Value) & "," & CStr(Rs1.Fields(93).Value) & "," & CStr(Rs1.Fields(18).Value) & "," & CStr(Rs1.Fields(19).Value) & "," & Trim(CStr(Rs1.Fields(20).Value)) & "," & CStr(Rs1.Fields(21).Value) & "," & CStr(Rs1.Fields(22).Value) & "," & CStr(Rs1.Fields(23).Value) & "," & CStr(Rs1.Fields(24).Value) & "," & CStr(Rs1.Fields(25).Value) & "," & CStr(Rs1.Fields(26).Value) & "," & CStr(Rs1.Fields(27).Value) & "," & Trim(CStr(Rs1.Fields(28).Value)) & "," & CStr(Rs1.Fields(29).Value) & "," & CStr(Rs1.Fields(60).Value) & "," & CStr(Rs1.Fields(94).Value) & "," & CStr(Rs1.Fields(95).Value) & "," & CStr(Rs1.Fields(96).Value) & "," & CStr(Rs1.Fields(97).Value) & ",150," & CStr(Rs1.Fields(99).Value)
                ' This fills Klash01–Klash30 from fields 30–59. A Byte counter is enough for 0–29.
                For iii = 0 To 29
                    Sql1 = Sql1 & "," & CStr(Rs1.Fields(iii + 30).Value)
                Next
                ' This fills Klash31–Klash60 from fields 61–90, which skips field 60 because that
                ' value already went to ApalFor.
                For iii = 0 To 29
                    Sql1 = Sql1 & "," & CStr(Rs1.Fields(iii + 61).Value)
                Next
                ' These thirteen fields, 110–122, map in order to ApalFor1–3, ApalPos, ApalPos1–3
                ' and EEE7–EEE12.
                Sql1 = Sql1 & "," & CStr(Rs1.Fields(110).Value) & "," & CStr(Rs1.Fields(111).Value) & "," & CStr(Rs1.Fields(112).Value) & "," & CStr(Rs1.Fields(113).Value) & "," & CStr(Rs1.Fields(114).Value) & "," & CStr(Rs1.Fields(115).Value) & "," & CStr(Rs1.Fields(116).Value) & "," & CStr(Rs1.Fields(117).Value) & "," & CStr(Rs1.Fields(118).Value) & "," & CStr(Rs1.Fields(119).Value) & "," & CStr(Rs1.Fields(120).Value) & "," & CStr(Rs1.Fields(121).Value) & "," & CStr(Rs1.Fields(122).Value)
                Sql1 = Sql1 & ")"
                MisCon.Execute(Sql1, , ADODB.CommandTypeEnum.adCmdText)
            End If
        End If
        ' This closes whichever recordset is open at this point: the 2022 query when that row
        ' existed, otherwise the 2021 query.
        Rs1.Close()
        ' TransKadEfor runs whether or not a 2022 Params row was created.
        TransKadEfor()
        ' All three steps write DbVer '7.94', while each step sets its own PrgVer value.
        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Microsoft.VisualBasic.Right(Appl.SerialNo, 5) & "'", , ADODB.CommandTypeEnum.adCmdText)
        Appl.PrgVer = "7.41"
        GoTo ex_
err_:
        Resume Next
ex_:
        On Error GoTo 0
    End Sub
    Private Sub Conv743()
        On Error GoTo err_
        If Appl.AccSql = 0 Then
            ' The unique index on Ccode, Ecode and Eetos allows only one row per pair of codes per
            ' year.
            MisCon.Execute("CREATE TABLE ErgRstAd (Ccode text(10) NOT NULL ,Ecode text(10) NOT NULL,Eetos short,AdDays long,EaDays long,AdHour long,EaHour long)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("CREATE UNIQUE INDEX Idx ON ErgRstAd (Ccode,Ecode,Eetos ASC)", , ADODB.CommandTypeEnum.adCmdText)
        Else
            MisCon.Execute("CREATE TABLE ErgRstAd (Ccode char(10) NOT NULL ,Ecode char(10) NOT NULL,Eetos smallint,AdDays int,EaDays int,AdHour int,EaHour int)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("CREATE UNIQUE INDEX Idx ON ErgRstAd (Ccode,Ecode,Eetos ASC)", , ADODB.CommandTypeEnum.adCmdText)
        End If
        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Microsoft.VisualBasic.Right(Appl.SerialNo, 5) & "'", , ADODB.CommandTypeEnum.adCmdText)
        ' This informational message tells the user to run the leave-balance calculation in the
        ' utilities for every company. That calculation works out the leave days not taken in 2021
        ' so they can carry into 2022.
        MsgBox("Υπάρχει η δυνατότητα μεταφορά της άδειας των εργαζομένων μέχρι και το πρώτο τρίμηνο του επόμενου έτους." & vbCrLf & "Το πρόγραμμα πρέπει να υπολογίσει τις ημέρες αδειών και Ε.Α. που δεν δόθηκαν στο 2021, ώστε να μεταφερθούν στο 2022," & vbCrLf & "γι' αυτό πρέπει να τρέξετε την εργασία 'Υπολογισμός Υπολοίπου Αδειών' στα βοηθητικά προγράμματα γιά όλες τις εταιρείες.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
        Appl.PrgVer = "7.44"
        GoTo ex_
err_:
        Resume Next
ex_:
        On Error GoTo 0
    End Sub
    Private Sub Conv745()
        On Error GoTo err_
        If Appl.AccSql = 0 Then
            MisCon.Execute("ALTER TABLE Params Add COLUMN Asfal text(3)", , ADODB.CommandTypeEnum.adCmdText)
        Else
            MisCon.Execute("ALTER TABLE Params Add Asfal char(3)", , ADODB.CommandTypeEnum.adCmdText)
        End If
        ' Every existing Params row gets an empty Asfal instead of leaving the new column Null.
        MisCon.Execute("Update Params Set Asfal=''", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Microsoft.VisualBasic.Right(Appl.SerialNo, 5) & "'", , ADODB.CommandTypeEnum.adCmdText)
        Appl.PrgVer = "7.46"
        GoTo ex_
err_:
        Resume Next
ex_:
        On Error GoTo 0
    End Sub
End Module
