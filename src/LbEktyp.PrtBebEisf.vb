' Prints a report from KinsApd payment rows, joined with their employee, company, branch and
' insurance data, for one company and a range of months. The rows are walked in company, employee,
' year and month order, and numeric columns are added up until a group key changes. At each break
' the recordset steps back to the group's last row, so FixLins_BebEisf builds a line from that
' row, the running totals and the ErgRest program code and dates. PrtFrstPg_BebEisf runs before
' the first line of a page. PrtLins_BebEisf and PrtLastPg_BebEisf flush the page when the employee
' changes or linCnt reaches 3.
Option Explicit On

Partial Module LbEktyp


#Region "Εκτυπωσεις Αμοιβων"

    ''' <summary>
    ''' Ccomp selects one company. Aerg, Eerg and Merg give the employee range and optional Like
    ''' pattern, and Aypo, Eypo and Mypo do the same for branches. ErgSel is placed inside an In
    ''' clause unchanged, so it must already be valid SQL.
    ''' </summary>
    Public Sub PrtBebEisf(ByVal Ccomp As String, ByVal Aerg As String, ByVal Eerg As String, ByVal Merg As String, ByVal Aypo As String, ByVal Eypo As String, ByVal Mypo As String, ByVal Etos As Short, ByVal Amon As Byte, ByVal Emon As Byte, ByVal ErgSel As String)
        Dim progCode As String
        Dim prn As New Lbprint
        Dim rsApd As New ADODB.Recordset
        Dim rsRest As New ADODB.Recordset
        Dim frstPgStr, prevErg, sql As String
        Dim lins(16) As String
        Dim linCnt, prevMonth, prevApod, sum13 As Byte
        Dim prevYear As Short
        Dim fixC, fixA, prevF14, fixB, lastF16, lastF17 As String
        Dim sum11, sum9, sum6, sum8, sum10, sum12 As Integer
        Dim progDates(1) As Date

        sum6 = 0
        sum8 = 0
        sum9 = 0
        sum10 = 0
        sum11 = 0
        sum12 = 0
        sum13 = 0
        lastF16 = ""
        lastF17 = ""
        prevF14 = ""
        frstPgStr = ""
        fixA = ""
        fixB = ""
        fixC = ""
        On Error GoTo L0
        ' Types 0, 3, 6, 8 and 9 cover the whole month range. Types 1 and 10 skip April, and types
        ' 2 and 11 skip December.
        sql = "Select KinsApd.*,Company.Ckad,(Select Top 1 Dpros From ErgDates Where Ccode=KinsApd.Ccode And Ecode=KinsApd.Ecode Order By Dpros Desc),Kins.Kypo,KinsIst.Ikad,KinsIst.IkadEid,KinsIst.IeidAsf,KinsIst.Iplhres,KinsIst.Ifull,Ypo.Ypar,Company.Cepon,Company.Yepon,Company.Yonoma,Company.Ypateras,Company.CafmTayf,Company.Camt,Company.CypokIka,Company.CnomMorf,Ika.Iper, Ergaz.EariMhtr,Ergaz.Eamk,Ergaz.Eepon,Ergaz.Eonoma,Ergaz.EonomPat,Ergaz.EonomMht,Ergaz.EhmGenDt,Ergaz.Eafm From (((((KinsApd Inner Join KinsIst On (KinsApd.AapodType = KinsIst.Iapod) And (KinsApd.Amonth = KinsIst.Imonth) And (KinsApd.Aetos = KinsIst.Ietos) And (KinsApd.Ecode = KinsIst.Ecode) And (KinsApd.Ccode = KinsIst.Ccode)) Inner Join Company On KinsApd.Ccode = Company.Ccode) Inner Join Ika On Company.CypokIka = Ika.Icode) Inner Join Kins On (KinsApd.AapodType = Kins.Kapod) And (KinsApd.Amonth = Kins.Kmonth) And (KinsApd.Aetos = Kins.Ketos) And (KinsApd.Ecode = Kins.Ecode) And (KinsApd.Ccode = Kins.Ccode)) Inner Join Ypo On (Kins.Ccode = Ypo.Ccode) And (Kins.Kypo = Ypo.Ycode)) Inner Join Ergaz On (Ergaz.Ccode=KinsApd.Ccode) And (Ergaz.Ecode=KinsApd.Ecode) Where Ergaz.Eapd=1 And KinsApd.Ccode='" & Replace(Ccomp, "'", "''") & "' And ((KinsApd.Aetos=" & CStr(Etos) & " And KinsApd.Amonth>=" & CStr(Amon) & " And KinsApd.Amonth<=" & CStr(Emon) & " And KinsApd.AapodType In (0,3,6,8,9)) Or (KinsApd.Aetos=" & CStr(Etos) & " And KinsApd.Amonth>=" & CStr(Amon) & " And KinsApd.Amonth<=" & CStr(Emon) & " And KinsApd.Amonth<>4 And KinsApd.AapodType In (1,10)) Or (KinsApd.Aetos=" & CStr(Etos) & " And KinsApd.Amonth>=" & CStr(Amon) & " And KinsApd.Amonth<=" & CStr(Emon) & " And KinsApd.Amonth<>12 And KinsApd.AapodType In (2,11))"
        ' April rows of types 1 and 10 come back only when the range reaches May. Amon 3 to Emon 6
        ' includes them, but Amon 1 to Emon 4 does not.
        If Amon <= 5 And Emon >= 5 Then
            sql = sql & " Or (KinsApd.Aetos=" & CStr(Etos) & " And KinsApd.Amonth=4 And KinsApd.AapodType In (1,10))"
        End If
        ' From 2016 on, a range starting in January also pulls the previous December's type 2 and
        ' 11 rows. Etos 2016 adds Aetos 2015, month 12.
        If Etos >= 2016 And Amon = 1 Then
            sql = sql & " Or (KinsApd.Aetos=" & CStr(Etos - 1) & " And KinsApd.Amonth=12 And KinsApd.AapodType In (2,11))"
        End If
        sql = sql & ")"
        ' And binds tighter than Or, so the asterisk test only qualifies Merg. A non-blank Aerg or
        ' Eerg turns on both bounds, and a blank bound is then compared as ''.
        If Aerg <> "" Or Eerg <> "" Or Merg <> "" And Merg <> New String("*"c, 10) Then
            sql = sql & " And KinsApd.Ecode>='" & Replace(Trim(Aerg), "'", "''") & "' And KinsApd.Ecode<='" & Replace(Trim(Eerg), "'", "''") & "'"
            If Merg <> "" And Merg <> New String("*"c, 10) Then
                sql = sql & " And KinsApd.Ecode Like '" & Replace(Trim(Merg), "'", "''") & "'"
            End If
        End If
        If Aypo <> "" Or Eypo <> "" Or Mypo <> "" And Mypo <> New String("*"c, 4) Then
            sql = sql & " And Kins.Kypo>='" & Replace(Trim(Aypo), "'", "''") & "' And Kins.Kypo<='" & Replace(Trim(Eypo), "'", "''") & "'"
            If Mypo <> "" And Mypo <> New String("*"c, 4) Then
                sql = sql & " And Kins.Kypo Like '" & Replace(Trim(Mypo), "'", "''") & "'"
            End If
        End If
        If Trim(ErgSel) <> "" Then
            sql = sql & " And KinsApd.Ecode In (" & ErgSel & ")"
        End If
        ' The break tests below depend on this order, which keeps each employee's rows together by
        ' year and month.
        sql = sql & " Order By KinsApd.Ccode,KinsApd.Ecode,KinsApd.Aetos,KinsApd.Amonth,KinsApd.Apaket,KinsApd.AapdType,KinsApd.AapodType"
        ' A static cursor is needed for RecordCount to return the real count.
        rsApd.Open(sql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If rsApd.RecordCount > 0 Then
            prn.MdiParent = My.Forms.Main
            prn.Show()
            prn.InitTitles("LbCompDt  ErgDt", "Εταιρεία  Εργ/μενος")
            linCnt = 0
            rsApd.MoveFirst()
            ' The previous-row values start from the first row, so the first pass does not
            ' register a break.
            prevF14 = rsApd.Fields(14).Value
            prevYear = rsApd.Fields(2).Value
            prevMonth = rsApd.Fields(3).Value
            prevApod = rsApd.Fields(5).Value
            prevErg = rsApd.Fields(1).Value
            Do
                ' Each row is added before the break test, so the totals passed at a break end
                ' with the group's last row.
                sum6 = sum6 + rsApd.Fields(6).Value
                sum8 = sum8 + rsApd.Fields(8).Value
                sum9 = sum9 + rsApd.Fields(9).Value
                sum10 = sum10 + rsApd.Fields(10).Value
                sum11 = sum11 + rsApd.Fields(11).Value
                sum12 = sum12 + rsApd.Fields(12).Value
                sum13 = sum13 + rsApd.Fields(13).Value
                ' A blank field 16 or 17 keeps the last non-blank value. The break test compares
                ' against that value.
                If Trim(rsApd.Fields(16).Value) <> "" Then
                    lastF16 = rsApd.Fields(16).Value
                End If
                If Trim(rsApd.Fields(17).Value) <> "" Then
                    lastF17 = rsApd.Fields(17).Value
                End If
                ' Fields 0 and 1 are used here as company and employee codes. Only the first
                ' matching ErgRest row is read.
                rsRest.Open("Select ProgCode,EstProg,EendProg From ErgRest Inner Join Ergaz On ErgRest.Ccode=Ergaz.Ccode And ErgRest.Ecode=Ergaz.Ecode Where ErgRest.Ccode='" & Replace(rsApd.Fields(0).Value, "'", "''") & "' And ErgRest.Ecode='" & Replace(rsApd.Fields(1).Value, "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                progCode = Nothing
                progDates(0) = Nothing
                progDates(1) = Nothing
                If rsRest.RecordCount > 0 Then
                    progCode = Trim(rsRest.Fields(0).Value)
                    If Trim(rsRest.Fields(1).Value) <> "" Then
                        ' The first two, next two and next four characters are joined with
                        ' slashes, so "01022020" becomes "01/02/2020" before CDate parses it under
                        ' the current culture.
                        progDates(0) = CDate(Mid(rsRest.Fields(1).Value, 1, 2) & "/" & Mid(rsRest.Fields(1).Value, 3, 2) & "/" & Mid(rsRest.Fields(1).Value, 5, 4))
                    End If
                    If Trim(rsRest.Fields(2).Value) <> "" Then
                        progDates(1) = CDate(Mid(rsRest.Fields(2).Value, 1, 2) & "/" & Mid(rsRest.Fields(2).Value, 3, 2) & "/" & Mid(rsRest.Fields(2).Value, 5, 4))
                    End If
                End If
                rsRest.Close()
                rsApd.MoveNext()
                ' MoveLast returns to the final row, which always closes the last group.
                If rsApd.EOF Then
                    rsApd.MoveLast()
                    If linCnt = 0 Then
                        PrtFrstPg_BebEisf(rsApd, prn, frstPgStr, lins)
                    End If
                    FixLins_BebEisf(rsApd, fixA, fixB, lins, linCnt, Etos, lastF16, lastF17, fixC, sum6, sum8, sum9, sum10, sum11, sum12, sum13, progCode, progDates)
                    Exit Do
                End If
                ' A group ends on any change of year, month, field 14, employee or type, or on a
                ' change in the trimmed field 16 or 17. A next row of type 5 or 6 always starts a
                ' new group, even when its key is unchanged.
                If prevYear <> rsApd.Fields(2).Value Or prevMonth <> rsApd.Fields(3).Value Or prevF14 <> rsApd.Fields(14).Value Or Trim(lastF16) <> Trim(rsApd.Fields(16).Value) Or Trim(lastF17) <> Trim(rsApd.Fields(17).Value) Or (prevApod <> rsApd.Fields(5).Value Or rsApd.Fields(5).Value = 5 Or rsApd.Fields(5).Value = 6) Or prevErg <> rsApd.Fields(1).Value Then
                    ' The step back lets the helpers read the group's last row. MoveNext then
                    ' returns to the row that started the new group.
                    rsApd.MovePrevious()
                    If linCnt = 0 Then
                        PrtFrstPg_BebEisf(rsApd, prn, frstPgStr, lins)
                    End If
                    FixLins_BebEisf(rsApd, fixA, fixB, lins, linCnt, Etos, lastF16, lastF17, fixC, sum6, sum8, sum9, sum10, sum11, sum12, sum13, progCode, progDates)
                    rsApd.MoveNext()
                    ' An employee change flushes the page, so two employees' lines never share a
                    ' page.
                    If prevErg <> rsApd.Fields(1).Value Then
                        PrtLins_BebEisf(rsApd, prn, lins)
                        PrtLastPg_BebEisf(prn)
                        linCnt = 0
                    End If
                End If
                prevF14 = rsApd.Fields(14).Value
                prevYear = rsApd.Fields(2).Value
                prevMonth = rsApd.Fields(3).Value
                prevApod = rsApd.Fields(5).Value
                prevErg = rsApd.Fields(1).Value
                ' A page holds at most three lines before it is flushed.
                If linCnt = 3 Then
                    PrtLins_BebEisf(rsApd, prn, lins)
                    PrtLastPg_BebEisf(prn)
                    linCnt = 0
                End If
            Loop While Not rsApd.EOF
            ' Prints lines still held after the last row.
            If linCnt <> 0 Then
                PrtLins_BebEisf(rsApd, prn, lins)
                PrtLastPg_BebEisf(prn)
            End If
            ' The report is laid out 80 columns wide.
            prn.FixTitles(New String(" "c, 80) & "|", 0, True)
            prn.Initprint(80, 1, 0, 0, False, False, False, "", "", "")
            prn.PictPages()
        Else
            ErrMess(18, "", "", 0)
        End If
        rsApd.Close()
        rsApd = Nothing
        rsRest = Nothing
        GoTo L1
' Resume Next continues after the failing statement, so one error does not stop the report.
L0:
        MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        Resume Next
L1:
        On Error GoTo 0
    End Sub


#End Region
End Module
