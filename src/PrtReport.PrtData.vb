' Builds an ADODB query over Ergaz joined with Company from the form's range, pattern and checkbox
' filters, optionally adding Kins rows, then writes the result into an Lbprint window. PrtData
' assembles the SQL and resets the shared Tsum/Ksum/Ysum totals. It then calls DoJob once, or once
' per '05' cost-code row when PerKk is checked. DoJob walks the recordset and detects key changes
' against the O-prefixed trackers it shares by reference with FixOld, emitting separator lines,
' detail rows and subtotals. Headings are set only after all rows are written, then Initprint and
' PictPages render the pages.
#If Not AXREP Then
Imports ADODB
Imports Microsoft.Office.Interop
Imports Threading
Partial Public Class PrtReport
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Reads the filter controls, builds one SQL statement and drives DoJob; any runtime error
    ''' jumps to ErR, shows its message, and still falls through to the cleanup at EndErr.
    ''' </summary>
    Private Sub PrtData()
        Dim Kk As New Recordset, Erg As New Recordset, Prt As New Lbprint
        Dim KkFnd As Boolean, X As String
        ' Each array holds from, to and pattern for one key: Ary for Eypo, Ary1 for the employee
        ' code, Ary2 for the company code, passed through FixOria with widths 4, 10 and 10.
        Dim Ary(2) As String, Ary1(2) As String, Ary2(2) As String
        Dim Prtkin As New Lbprog.Kinrec
        Prtkin.Initialize()
        On Error GoTo ErR
        Dim Ocomp As String, Oypo As String, Oerg As String, Ym As String
        Dim Oafm As String, Oepon As String, Oetos As String, Omonth As String, Oapod As String
        Dim X1 As String, Q2 As String
        Dim Q3 As Byte
        Q2 = ""
        Oafm = "" : KeyPr = 0 : KkFnd = False
        Ary(0) = Ycode(0).Text : Ary(1) = Ycode(1).Text
        Ary(2) = Ycode(2).Text
        FixOria(Ary(0), Ary(1), Ary(2), 4)
        Ary1(0) = Ecode(0).Text : Ary1(1) = Ecode(1).Text
        Ary1(2) = Ecode(2).Text
        FixOria(Ary1(0), Ary1(1), Ary1(2), 10)
        Ary2(0) = Ccode(0).Text : Ary2(1) = Ccode(1).Text
        Ary2(2) = Ccode(2).Text
        FixOria(Ary2(0), Ary2(1), Ary2(2), 10)
        ' Builds the Kapod In list from the nine period boxes; with boxes 1 and 3 checked X
        ' becomes "(1,3," and the Left call below drops the trailing comma to give "(1,3)".
        X = "("
        For I = 0 To 8
            If Pperiod(I).CheckState = CheckState.Checked Then X = X & CStr(I) & ","
        Next
        X = Microsoft.VisualBasic.Left(X, Len(X) - 1) & ")"
        Ocomp = ""
        Oerg = ""
        Oypo = "" : Oepon = "" : Oetos = "0" : Omonth = "0" : Oapod = "0"
        ' Synt starts at 1 and DoJob overwrites it per row with a cost share; Q3 counts the
        ' heading lines later passed to Initprint.
        Synt = 1 : Q3 = 2
        ' The twenty column totals are cleared so a second run does not carry over earlier sums.
        For I = 0 To 19
            Tsum(I) = 0 : Ksum(I) = 0 : Ysum(I) = 0
        Next
        Dim J As Integer
        ' ScrStr holds one "0"/"1" flag per list row, by position; each "1" adds that row's code
        ' to an Or clause, so the row order here must match the order in which the flags were
        ' built.
        If ScrStr <> "" Then
            Q2 = "("
            ' When the from and to company codes differ or are blank, the flags map to companies
            ' ordered by Cepon; otherwise they map to that one company's employees ordered by
            ' Eepon, filtered on the same Eoikodom value as the main query.
            If Ccode(0).Text <> Ccode(1).Text Or Ccode(0).Text = "" Then
                Erg.Open("Select Ccode From Company Order By Cepon", MisCon, CursorTypeEnum.adOpenStatic,
                              LockTypeEnum.adLockReadOnly)
                If Erg.RecordCount > 0 Then
                    Erg.MoveFirst()
                    J = 1
                    Do
                        If Mid(ScrStr, J, 1) = "1" Then
                            Q2 = Q2 + "Ergaz.Ccode='" & Erg(0).Value & "' Or "
                        End If
                        Erg.MoveNext()
                        J = J + 1
                    Loop Until Erg.EOF
                End If
                Erg.Close()
            Else
                Erg.Open("Select Ecode From Ergaz Where " & IIf(OikEpil.CheckState = CheckState.Checked, "Eoikodom=1 And", "Eoikodom=0 And") & " Ccode='" & Replace(Ary2(0), "'", "''") & "'" & " Order By Ergaz.Eepon", MisCon,
                              CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
                If Erg.RecordCount > 0 Then
                    Erg.MoveFirst()
                    J = 1
                    Do
                        If Mid(ScrStr, J, 1) = "1" Then
                            Q2 = Q2 + "Ergaz.Ecode='" & Erg(0).Value & "' Or "
                        End If
                        Erg.MoveNext()
                        J = J + 1
                    Loop Until Erg.EOF
                End If
                Erg.Close()
            End If


            ' Strips the trailing " Or " (four characters) and closes the parenthesis; if no flag
            ' was set Q2 is just "(" and the clause is dropped.
            If Len(Q2) > 3 Then
                Q2 = Microsoft.VisualBasic.Left(Q2, Len(Q2) - 4) & ")"
            Else
                Q2 = ""
            End If

        End If
        ' The Kins columns are appended last, so DoJob reaches Ketos, Kmonth, Kapod and Kypo at
        ' Fields.Count minus 4, 3, 2 and 1.
        Ym = "Select Ergaz.*,Company.Cepon,Company.CafmTayf,Company.Camt"
        If KinData Then
            Ym = Ym & ",Kins.Ketos,Kins.Kmonth,Kins.Kapod,Kins.Kypo"
        End If
        Ym = Ym & " From (Ergaz Inner Join Company On Ergaz.Ccode=Company.Ccode)"
        If KinData Then
            Ym = Ym & " Left Outer Join Kins On Ergaz.Ccode=Kins.Ccode And Ergaz.Ecode=Kins.Ecode Where Ketos=" & Val(Etos.Text) & " And Kmonth>=" & Val(Mon(0).Text) & " And Kmonth<=" & Val(Mon(1).Text) & " And Kapod In " & X
        End If
        ' A range clause is added only when a from, to or non-wildcard pattern value exists; a
        ' pattern made only of asterisks counts as no filter. Employee and Eypo filters are nested
        ' in this branch, so they apply only together with a company filter. Single quotes are
        ' doubled before embedding.
        If Ary2(0) <> "" Or Ary2(1) <> "" Or (Ary2(2) <> "" And Ccode(2).Text <> StrDup(10, "*")) Then
            Ym = Ym & IIf(KinData, " And ", " Where") & " Ergaz.Ccode>='" & Replace(Trim$(Ary2(0)), "'", "''") & "' And Ergaz.Ccode<='" & Replace(Trim$(Ary2(1)), "'", "''") & "'"
            If Ary2(2) <> "" And Ccode(2).Text <> StrDup(10, "*") Then
                Ym = Ym & " And Ergaz.Ccode Like '" & Replace(Trim$(Ary2(2)), "'", "''") & "'"
            End If
            If Ary1(0) <> "" Or Ary1(1) <> "" Or (Ary1(2) <> "" And Ecode(2).Text <> StrDup(10, "*")) Then
                Ym = Ym & " And Ergaz.Ecode>='" & Replace(Trim$(Ary1(0)), "'", "''") & "' And Ergaz.Ecode<='" & Replace(Trim$(Ary1(1)), "'", "''") & "'"
                If Ary1(2) <> "" And Ecode(2).Text <> StrDup(10, "*") Then
                    Ym = Ym & " And Ergaz.Ecode Like '" & Replace(Trim$(Ary1(2)), "'", "''") & "'"
                End If
            End If
            If Ary(0) <> "" Or Ary(1) <> "" Or (Ary(2) <> "" And Ycode(2).Text <> StrDup(4, "*")) Then
                Ym = Ym & " And Ergaz.Eypo>='" & Replace(Trim$(Ary(0)), "'", "''") & "' And Ergaz.Eypo<='" & Replace(Trim$(Ary(1)), "'", "''") & "'"
                If Ary(2) <> "" And Ycode(2).Text <> StrDup(4, "*") Then
                    Ym = Ym & " And Ergaz.Eypo Like '" & Replace(Trim$(Ary(2)), "'", "''") & "'"
                End If
            End If

        End If
        If OikEpil.CheckState = CheckState.Checked Then
            Ym = Ym & " And Eoikodom=1 "
        Else
            Ym = Ym & " And Eoikodom=0 "
        End If
        If Q2 <> "" Then Ym = Ym & " And " & Q2
        ' With Energ = 1 and no Kins data, keeps only employees having an ErgDates row whose Dapol
        ' is blank or whose first six characters are not earlier than Sdate formatted as yyyyMM.
        If KinData = False And Energ = 1 Then
            Ym = Ym & " And Exists (Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And (Rtrim(Dapol)='' Or Left(Dapol,6)>='" & Format(Sdate, "yyyyMM") & "')) "
        End If
        ' Unless PrtRest is checked, only EypalOrom values up to 2 or exactly 6 are kept.
        If PrtRest.CheckState = CheckState.Unchecked Then
            Ym = Ym & " And (Ergaz.EypalOrom<=2 Or Ergaz.EypalOrom=6)"
        End If
        ' RepRslt(3) picks the sort, and DoJob's break tests depend on it: 0 groups by employee
        ' code, 1 by Eepon and name, 2 by Eafm, and 3 and 4 sort on Kins columns, which exist only
        ' when KinData is set.
        Select Case RepRslt(3).Value
            Case 0
                Ym = Ym & " Order By Ergaz.Ccode," & IIf(PerYpo.CheckState = CheckState.Checked, "Ergaz.Eypo,", "") & "Ergaz.Ecode"
            Case 1
                Ym = Ym & " Order By Ergaz.Ccode," & IIf(PerYpo.CheckState = CheckState.Checked, "Ergaz.Eypo,", "") & "Ergaz.Eepon,Ergaz.Eonoma"
            Case 2
                Ym = Ym & " Order By Ergaz.Ccode," & IIf(PerYpo.CheckState = CheckState.Checked, "Ergaz.Eypo,", "") & "Ergaz.Eafm"
            Case 3
                Ym = Ym & " Order By Kins.Ccode," & IIf(PerYpo.CheckState = CheckState.Checked, "Kins.Kypo,", "") & "Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod"
            Case 4
                Ym = Ym & " Order By Kins.Ccode," & IIf(PerYpo.CheckState = CheckState.Checked, "Kins.Kypo,", "") & "Kins.Ketos,Kins.Kmonth,Kins.Kapod,Kins.Ecode"
        End Select
        Erg.Open(Ym, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
        If Erg.RecordCount > 0 Then
            Prt.MdiParent = Main
            Prt.Show()
            Prt.InitTitles("LbCompDt  ErgDt     " & IIf(KinData, "KinDt", ""), "Εταιρεία  Εργ/μενος " & IIf(KinData, "Κιν.Μισθ.", ""))
            ' With PerKk checked the whole result is walked once per cost code starting with '05';
            ' trackers are cleared and the cursor rewound before each pass so every cost centre
            ' starts with fresh group breaks.
            If PerKk.CheckState = CheckState.Checked Then
                Kk.Open("Select * From Codes Where Left(Ccode,2)='05' Order By Ccode", MisCon, CursorTypeEnum.adOpenStatic,
                          LockTypeEnum.adLockReadOnly)
                If Kk.RecordCount > 0 Then
                    Kk.MoveFirst()
                    Do
                        KkFnd = False
                        Ocomp = "" : Oerg = "" : Oypo = "" : Oepon = "" : Oafm = ""
                        Erg.MoveFirst()
                        DoJob(Kk, Erg, KkFnd, Prt, Ocomp, Oypo, Oerg, Oetos, Omonth, Oapod, Oepon, Oafm, Prtkin)
                        Kk.MoveNext()
                    Loop Until Kk.EOF
                End If
                Kk.Close()
            Else
                Erg.MoveFirst()
                DoJob(Kk, Erg, KkFnd, Prt, Ocomp, Oypo, Oerg, Oetos, Omonth, Oapod, Oepon, Oafm, Prtkin)
            End If
            ' Each column title is padded with spaces to FldLen and ended with "|", so FldLen must
            ' be at least the title length, since StrDup rejects a negative count.
            Prt.FixTitles(Trim$(RepRslt(2).Value))
            X1 = ""
            For I = 0 To 19
                If FldLen(I) <> 0 Then X1 = X1 & FldTit(I) & Microsoft.VisualBasic.Strings.StrDup(FldLen(I) - Microsoft.VisualBasic.Len(FldTit(I)), " ") & "|"
            Next
            Prt.FixTitles(X1, 1, True)
            ' The cost-centre heading adds a third heading line, so Q3 goes from 2 to 3 before
            ' Initprint.
            If PerKk.CheckState = CheckState.Checked Then Prt.FixTitles("Κέντρο Κόστους      |", 2, True, 1) : Q3 = Q3 + 1
            Prt.Initprint(Prtlen, Q3)
            Prt.PictPages()
        Else
            ' With no matching rows only the message is shown and no print window is opened.
            ErrMess(18)
        End If
        Erg.Close()
        ' ScrStr is cleared so the selection flags apply to this run only.
        ScrStr = ""
        GoTo EndErr
ErR:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
' Normal and error paths both end here and release the recordsets.
EndErr:
        On Error GoTo 0
        Erg = Nothing
        Kk = Nothing
    End Sub
    ''' <summary>
    ''' Walks RstRslt from its current row to EOF, writing rows and subtotals into Prt; the trackers
    ''' are ByRef, so FixOld's updates persist across calls and back into PrtData.
    ''' </summary>
    Private Sub DoJob(ByRef KkRslt As Recordset, ByRef RstRslt As Recordset, ByRef KkFnd As Boolean, ByRef Prt As Lbprint, ByRef Ocomp As String, ByRef Oypo As String, ByRef Oerg As String, ByRef Oetos As String, ByRef Omonth As String, ByRef Oapod As String, ByRef Oepon As String, ByRef Oafm As String, ByRef Prtkin As Lbprog.Kinrec)
        Dim X As String
        Dim EkOp As Boolean
        EkOp = False
        ' In Kins mode the trackers are seeded from the first row so that row does not trigger a
        ' subtotal break for an empty previous group.
        If KinData Then FixOld(RstRslt, Ocomp, Oepon, Oetos, Omonth, Oerg, Oypo, Oapod, Oafm)
        Do
            Dim BpK As Boolean
            BpK = False
            ' Field 21 packs up to four 4-character cost codes; a row belongs to the current cost
            ' centre when any slot equals the last four characters of its code, and the share in
            ' the matching field 22 to 25 is divided by 10000, so 2500 gives Synt 0.25.
            If PerKk.CheckState = CheckState.Checked Then
                For I = 0 To 3
                    If Microsoft.VisualBasic.Right$(KkRslt(0).Value, 4) = Mid$(RstRslt(21).Value, I * 4 + 1, 4) Then
                        BpK = True
                        KkFnd = True
                        Synt = RstRslt(22 + I).Value / 10000
                        Exit For
                    End If
                Next
            End If
            If PerKk.CheckState = CheckState.Unchecked Or (PerKk.CheckState = CheckState.Checked And BpK) Then

                ' The cost-centre title is written once per call, before its first matching row,
                ' only when Synola is unchecked; it is padded to Prtlen and followed by the "2^"
                ' marker.
                If PerKk.CheckState = CheckState.Checked And EkOp = False Then
                    X = KkRslt(1).Value & New String(" ", Prtlen - Microsoft.VisualBasic.Len(KkRslt(1).Value))
                    If Synola.CheckState = CheckState.Unchecked Then
                        Prt.PutLine(X & "2^   ")
                    End If
                    EkOp = True
                End If

                ' Outside Kins mode a company change emits a separator, marked "1#" when ChngPg is
                ' checked and "1^" otherwise; none precedes the first company because Ocomp is
                ' still empty.
                If Ocomp <> Trim$(RstRslt(0).Value) And Ocomp <> "" And Not KinData Then
                    If ChngPg.CheckState = CheckState.Checked Then
                        Prt.PutLine(New String(" ", Prtlen) & "1#   ")
                    Else
                        Prt.PutLine(New String(" ", Prtlen) & "1^   ")
                    End If
                End If


                If KinData Then
                    ' Breaks on a company change, a Kypo change when PerYpo is checked, an
                    ' employee change under sort 3, or a year, month or period change under sort
                    ' 4; pending sums print from PrtKinSum outward to PrtTotSum before the new
                    ' row.
                    If Ocomp <> Trim$(RstRslt(0).Value) Or (Oypo <> RstRslt(RstRslt.Fields.Count - 1).Value And PerYpo.CheckState = CheckState.Checked) Or (Oerg <> Trim$(RstRslt(1).Value) And RepRslt(3).Value = 3) Or ((Oetos <> CStr(RstRslt(RstRslt.Fields.Count - 4).Value) Or Omonth <> CStr(RstRslt(RstRslt.Fields.Count - 3).Value) Or Oapod <> CStr(RstRslt(RstRslt.Fields.Count - 2).Value)) And RepRslt(3).Value = 4) Then
                        PrtKinSum(Prt)
                        If Oypo <> RstRslt(RstRslt.Fields.Count - 1).Value And PerYpo.CheckState = CheckState.Checked Then PrtYpoSum(Prt, Oypo)
                        If Ocomp <> Trim$(RstRslt(0).Value) Then PrtTotSum(RstRslt, Prt)
                    End If
                    PrtOne(Prtkin, RstRslt, Prt)
                Else
                    ' Without Kins data a row prints only when the sort key differs from the last
                    ' one: company, or employee code for sort 0, fields 2 and 3 joined for sort 1,
                    ' field 43 for sort 2; under other sorts only a company change prints.
                    If Ocomp <> Trim$(RstRslt(0).Value) Or (Oerg <> Trim$(RstRslt(1).Value) And RepRslt(3).Value = 0) Or (Oepon <> RstRslt(2).Value & RstRslt(3).Value And RepRslt(3).Value = 1) Or (Oafm <> Trim$(RstRslt(43).Value) And RepRslt(3).Value = 2) Then
                        PrtOne(Prtkin, RstRslt, Prt)
                    End If
                End If
                ' Trackers change only for rows that passed the cost-centre test, so skipped rows
                ' never affect break detection.
                FixOld(RstRslt, Ocomp, Oepon, Oetos, Omonth, Oerg, Oypo, Oapod, Oafm)

            End If

            RstRslt.MoveNext()
            ' At EOF the open groups are closed: in Kins mode all three sum levels, otherwise a
            ' final separator, written under PerKk only if some row matched.
            If RstRslt.EOF Then
                If KinData Then
                    PrtKinSum(Prt)
                    If PerYpo.CheckState = CheckState.Checked Then PrtYpoSum(Prt, Oypo)
                    PrtTotSum(RstRslt, Prt)
                Else
                    If PerKk.CheckState = CheckState.Unchecked Or (PerKk.CheckState = CheckState.Checked And KkFnd) Then
                        If ChngPg.CheckState = CheckState.Checked Then
                            Prt.PutLine(New String(" ", Prtlen) & "1#   ")
                        Else
                            Prt.PutLine(New String(" ", Prtlen) & "1^   ")
                        End If
                    End If
                End If

                Exit Do
            End If
        Loop

    End Sub

End Class

#End If
