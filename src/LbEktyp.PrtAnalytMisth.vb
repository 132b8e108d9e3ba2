' Builds a yearly detail listing of employees' pay amounts, deductions and employment dates,
' grouped by company and by tax number, and shows it in the print preview form. PrtAnalytMisth
' picks one of two SQL forms depending on Appl.AccSql. Both forms return the year's Kins rows plus
' employees who have no Kins row that year but appear in ErgPlhr or ErgAuto for it. Rows are
' limited by a company range and pattern, or by a list of company codes. The ordered rows are
' walked once: amounts are summed per Eafm group, FixDates_AnalytMisth widens each group's From/To
' dates, and helper routines print each group and then the company totals.
Imports ADODB
Partial Module LbEktyp

    ''' <summary>
    ''' Acomp and Ecomp bound the company range and Mcomp is a Like pattern, where ten asterisks
    ''' mean no pattern. EpilComp, when not empty, is a run of 10-character company codes that
    ''' replaces the range. With Oikodom False, only employees with Eoikodom=0 are kept.
    ''' </summary>
    Public Sub PrtAnalytMisth(ByVal Acomp As String,
                              ByVal Ecomp As String,
                              ByVal Mcomp As String,
                              ByVal Etos As Short,
                              ByVal Oikodom As Boolean,
                              ByVal EpilComp As String)

        Dim Mprint As Lbprint = New Lbprint
        Dim RstRslt1 As ADODB.Recordset = New ADODB.Recordset
        Dim Kin As Lbprog.Kinrec
        Dim MaxErg As Object
        Dim KFrom As String
        Dim KTo As String
        Dim KCccNam As String
        Dim KCccMisth As String
        Dim KCccMthDr As String
        ' KHoursPeriod has eight slots while KMiktro and KKratMain have six; all three are cleared
        ' for each company.
        Dim KHoursPeriod(7) As Integer
        Dim KMiktro(5) As Integer
        Dim KKratMain(5) As Integer
        Dim KKratiseis(5) As Integer
        Dim KTotGervMth(2) As Integer
        Dim KConds(6) As Integer
        Dim TotConds As Integer
        Dim SqlStmt As String
        Dim PrtOne As Boolean
        Dim EpildComp As String
        Dim EpilKeep As String
        Kin.Initialize()
        FixOria(Acomp, Ecomp, Mcomp, 10)
        LoadParams(Etos, TotConds, KTotGervMth)
        ' PrtOne marks that the current Eafm group holds a row without payment data, so the group
        ' is printed even when its totals are zero.
        PrtOne = False
        EpildComp = ""
        ' Both SQL forms return the same 20 columns in the same order, and the loop below reads
        ' them by position. With AccSql = 0 the query is a Union of two selects. Otherwise a
        ' single left outer join is used, and Kins.Ketos Is Null marks employees with no payment
        ' row.
        If Appl.AccSql = 0 Then
            SqlStmt = "Select Ergaz.Ccode,Ergaz.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod," & _
                    "Cepon,CafmTayf,Eamk,EypalOrom,Cstrogg,EapodType,Eepon,Eonoma,EonomPat," & _
                     "Eodos,Earithm,Epolh,Etk,Eafm,Etekna " & _
                     "From (Kins Inner Join Ergaz On Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode) " & _
                     "Inner Join Company On Kins.Ccode=Company.Ccode " & _
                     "Where Kapod In (0,1,2,3,4,5,6,7,8" & IIf(Etos = 2020, ",10)", ")") & _
                     " And Ergaz.EypalOrom In (0,1,2,4) And Ergaz.Efmy=1 And Kins.Ketos=" & Etos & IIf(Not Oikodom, " And Ergaz.Eoikodom=0", "")
            ' The code-list loop consumes EpilComp, so its value is kept here and restored before
            ' the second half of the Union.
            EpilKeep = EpilComp
            If EpilComp = "" Then
                ' And binds tighter than Or, so the range is added when Acomp or Ecomp is
                ' non-empty, or when Mcomp is non-empty and not ten asterisks.
                If Acomp <> "" Or Ecomp <> "" Or Mcomp <> "" And Mcomp <> New String("*", 10) Then
                    SqlStmt = SqlStmt & " And Kins.Ccode>='" & Replace(Trim(Acomp), "'", "''") & "' And Kins.Ccode<='" & Replace(Trim(Ecomp), "'", "''") & "'"
                    If Mcomp <> "" And Mcomp <> New String("*", 10) Then
                        SqlStmt = SqlStmt & " And Kins.Ccode Like '" & Replace(Trim(Mcomp), "'", "''") & "'"
                    End If
                End If
            Else
                SqlStmt = SqlStmt & " And ("
                ' EpilComp's length must be a multiple of 10. Each slice becomes an equality test
                ' joined by Or, and the trailing four-character " Or " is cut. Example: codes A
                ' and B, each padded to 10, give (Ergaz.Ccode='A' Or Ergaz.Ccode='B').
                Do While EpilComp <> ""
                    SqlStmt = SqlStmt & "Ergaz.Ccode='" & Replace(Trim(Mid(EpilComp, 1, 10)), "'", "''") & "' Or "
                    EpilComp = Right(EpilComp, Len(EpilComp) - 10)
                Loop
                SqlStmt = Left(SqlStmt, Len(SqlStmt) - 4) & ")"
            End If
            SqlStmt = SqlStmt & " Union "
            ' This half fills the Kins and Company columns with zeros and blanks, so Ketos=0 marks
            ' these rows as having no payment data.
            SqlStmt = SqlStmt & "Select Ergaz.Ccode,Ecode,0,0,0,'','',Eamk,EypalOrom,0,EapodType,Eepon,Eonoma," & _
                 "EonomPat,Eodos,Earithm,Epolh,Etk,Ergaz.Eafm,Etekna From Ergaz "
            SqlStmt = SqlStmt & "Where EypalOrom in (0,1,2,4) And Efmy=1" & IIf(Not Oikodom, " And Eoikodom=0", "")
            EpilComp = EpilKeep
            If EpilComp = "" Then
                If Acomp <> "" Or Ecomp <> "" Or Mcomp <> "" And Mcomp <> New String("*", 10) Then
                    SqlStmt = SqlStmt & " And Ccode>='" & Replace(Trim(Acomp), "'", "''") & "' And Ccode<='" & Replace(Trim(Ecomp), "'", "''") & "'"
                    If Mcomp <> "" And Mcomp <> New String("*", 10) Then
                        SqlStmt = SqlStmt & " And Ccode Like '" & Replace(Trim(Mcomp), "'", "''") & "'"
                    End If
                End If
            Else
                SqlStmt = SqlStmt & " And ("
                Do While EpilComp <> ""
                    SqlStmt = SqlStmt & "Ergaz.Ccode='" & Replace(Trim(Mid(EpilComp, 1, 10)), "'", "''") & "' Or "
                    EpilComp = Right(EpilComp, Len(EpilComp) - 10)
                Loop
                SqlStmt = Left(SqlStmt, Len(SqlStmt) - 4) & ")"
            End If
            ' Keeps only employees listed in ErgPlhr for Etos, or in ErgAuto with AutDat1 ending
            ' in the year, who also have no Kins row for that year.
            SqlStmt = SqlStmt & " And (Ecode In " & _
             "(Select Ecode From ErgPlhr Where ErgPlhr.Ccode=Ergaz.Ccode And Petos=" & Etos & ") Or " & _
             "  Ecode In (Select Ecode From ErgAuto Where Ergauto.Ccode=Ergaz.Ccode And Right(AutDat1,4)='" & Etos & "')) And " & _
             "Ecode Not In (Select Ecode From Kins Where Kins.Ccode=Ergaz.Ccode And Ketos=" & Etos & ")"
            SqlStmt = SqlStmt & " Order By Ergaz.Ccode,Ergaz.Eafm"
        Else
            SqlStmt = "Select Ergaz.Ccode,Ergaz.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod," & _
                      "Cepon,CafmTayf,Eamk,EypalOrom,Cstrogg,EapodType,Eepon,Eonoma,EonomPat," & _
                      "Eodos,Earithm,Epolh,Etk,Eafm,Etekna From " & _
                     "(Ergaz Left Outer Join Kins On Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode And Kins.Ketos=" & Etos & " " & _
                     "And Kapod In (0,1,2,3,4,5,6,7,8" & IIf(Etos = 2020, ",10)", ")") & ") Inner Join Company On Ergaz.Ccode=Company.Ccode " & _
                     "Where Ergaz.EypalOrom In (0,1,2,4) And Ergaz.Efmy=1 " & IIf(Not Oikodom, " And Ergaz.Eoikodom=0", "") & " And " & _
                     "((Kins.Ketos=" & Etos & ") Or (Kins.Ketos Is Null And " & _
             "(Ergaz.Ecode In (Select Ecode From ErgPlhr Where ErgPlhr.Ccode=Ergaz.Ccode And Petos=" & Etos & ") Or " & _
             " Ergaz.Ecode In (Select Ecode From ErgAuto Where Ergauto.Ccode=Ergaz.Ccode And Right(AutDat1,4)='" & Etos & "')) And " & _
             "Ergaz.Ecode Not In (Select Ecode From Kins Where Kins.Ccode=Ergaz.Ccode And Ketos=" & Etos & ")))"
            If EpilComp = "" Then
                If Acomp <> "" Or Ecomp <> "" Or Mcomp <> "" And Mcomp <> New String("*", 10) Then
                    SqlStmt = SqlStmt & " And Ergaz.Ccode>='" & Replace(Trim(Acomp), "'", "''") & "' And Ergaz.Ccode<='" & Replace(Trim(Ecomp), "'", "''") & "'"
                    If Mcomp <> "" And Mcomp <> New String("*", 10) Then
                        SqlStmt = SqlStmt & " And Ergaz.Ccode Like '" & Replace(Trim(Mcomp), "'", "''") & "'"
                    End If
                End If
            Else
                SqlStmt = SqlStmt & " And ("
                Do While EpilComp <> ""
                    SqlStmt = SqlStmt & "Ergaz.Ccode='" & Replace(Trim(Mid(EpilComp, 1, 10)), "'", "''") & "' Or "
                    EpilComp = Right(EpilComp, Len(EpilComp) - 10)
                Loop
                SqlStmt = Left(SqlStmt, Len(SqlStmt) - 4) & ")"
            End If
            SqlStmt = SqlStmt & " Order By Ergaz.Ccode,Ergaz.Eafm"
        End If
        ' A static cursor is opened so that RecordCount gives a real count.
        RstRslt1.Open(SqlStmt, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
        If RstRslt1.RecordCount > 0 Then
            Mprint.MdiParent = My.Forms.Main
            Mprint.Show()
            Mprint.InitTitles("LbCompDt  ErgDt", "Εταιρεία  " & "Εργ/μενος")
            RstRslt1.MoveFirst()
            Do While Not RstRslt1.EOF
                For I = 0 To 7
                    If I <= 5 Then
                        KMiktro(I) = 0
                        KKratMain(I) = 0
                    End If
                    KHoursPeriod(I) = 0
                Next I
                KCccNam = ""
                KCccMisth = ""
                KCccMthDr = ""
                ' Chr(255) sorts after any date string and Chr(0) before, so the first dates found
                ' by FixDates_AnalytMisth replace these sentinels.
                KFrom = Chr(255)
                KTo = Chr(0)
                If Not RstRslt1.EOF Then MaxErg = RstRslt1.Bookmark
                Do
                    ' On a company change, the pending Eafm group is flushed and the inner loop
                    ' exits without MoveNext. The current row then opens the next outer pass with
                    ' cleared company state.
                    If KCccNam <> Trim(RstRslt1.Fields(0).Value) Or KCccNam = "" Then
                        If KCccNam <> "" Then
                            If KMiktro(1) <> 0 Or KKratMain(1) <> 0 Or PrtOne = True Then PrtErg_AnalytMisth(Mprint, RstRslt1, KMiktro, KConds, _
                                                 KKratiseis, KHoursPeriod, KKratMain, EpildComp, Etos, TotConds, KFrom, KTo)
                            PrtOne = False
                            Exit Do
                        End If
                        KCccNam = Trim(RstRslt1.Fields(0).Value)
                        KCccMisth = ""
                        KCccMthDr = ""
                    End If
                    ' Column Count-2 is Eafm. Grouping on its first 9 characters merges several
                    ' employee codes that share a tax number into one printed line.
                    If KCccMisth <> Left(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value, 9) Or KCccMisth = "" Then
                        If KCccMisth <> "" And (KMiktro(1) <> 0 Or KKratMain(1) <> 0 Or PrtOne = True) Then PrtErg_AnalytMisth(Mprint, RstRslt1, KMiktro, KConds, _
                                             KKratiseis, KHoursPeriod, KKratMain, EpildComp, Etos, TotConds, KFrom, KTo)
                        KFrom = Chr(255)
                        KTo = Chr(0)
                        PrtOne = False
                        KCccMisth = Left(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value, 9)
                    End If
                    ' Dates are fetched once per employee code. KFrom and KTo are reset only when
                    ' Eafm changes, so all codes of one Eafm widen a single date range.
                    If KCccMthDr <> Trim(RstRslt1.Fields(1).Value) Or KCccMthDr = "" Then
                        FixDates_AnalytMisth(RstRslt1, KFrom, KTo, Etos)
                        KCccMthDr = Trim(RstRslt1.Fields(1).Value)
                    End If
                    ' Ketos is Null (outer join) or 0 (Union filler) when the row has no payment
                    ' data.
                    If Not IsDBNull(RstRslt1.Fields(2).Value) AndAlso RstRslt1.Fields(2).Value <> 0 Then
                        Kin.Ccode = RstRslt1.Fields(0).Value
                        Kin.Ecode = RstRslt1.Fields(1).Value
                        Kin.Ketos = RstRslt1.Fields(2).Value
                        Kin.Kmonth = RstRslt1.Fields(3).Value
                        Kin.Kapod = RstRslt1.Fields(4).Value
                        LoadKinKin(Kin, False, False, True, False, False, False, False, False)
                        CalcKinSums(Kin)
                        ' Kapod 5 rows are summed into KKratMain, and all other rows into KMiktro.
                        If RstRslt1.Fields(4).Value <> 5 Then SumOne_AnalytMisth(Kin, KMiktro) Else SumApol_AnalytMisth(Kin, KKratMain)
                    Else
                        PrtOne = True
                    End If
                    RstRslt1.MoveNext()
                Loop While Not RstRslt1.EOF
                ' Flushes the last group when the inner loop ended at EOF.
                If KMiktro(1) <> 0 Or KKratMain(1) <> 0 Or PrtOne = True Then PrtErg_AnalytMisth(Mprint, RstRslt1, KMiktro, KConds, _
                                     KKratiseis, KHoursPeriod, KKratMain, EpildComp, Etos, TotConds, KFrom, KTo)
                ' Company-level output runs after each company's rows.
                GetRstApod_AnalytMisth(Mprint, RstRslt1, KHoursPeriod, Etos)
                GenTot_AnalytMisth(Mprint, RstRslt1, KHoursPeriod)
            Loop
            RstRslt1.Close()
            ' Titles and page setup are applied after all rows are written. Header row 3 is 213
            ' spaces plus a bar, which matches the width of 214 passed to Initprint.
            Mprint.FixTitles("Αναλυτικός πίνακας με τα στοιχεία των δικαιούχων και τα ποσά των αμοιβών κτλ. που καταβλήθηκαν στο έτος " & Etos, 0, False)
            Mprint.FixTitles("                   Τ ο υ   Δ ι κ α ι ο ύ χ ο υ                                                                  Διάρκεια Εργασίας Σύνολο   Ακαθ/στες    Σύνολο     Καθαρές Αναλογούν Οφειλ/νος ", 1, False)
            Mprint.FixTitles("Επώνυμο                  |Ονομα     |Πατρώνυμο |Οδος                |Πόλη      |Τ.Κ. |Α.Φ.Μ.   |Α.Μ.Κ.Α.   |Τεκ|Από     |Εως     |Ημέρες|   Αποδοχές| Εισφορών|   Αποδοχές|    Φόρος|    Φόρος|Εισφ.Αλλ.|KK|Χαρτ.+OΓΑ|", 2, True, _
                             1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1)
            Mprint.FixTitles(New String(" ", 213) & "|", 3, True)
            Mprint.Initprint(214, 4, 0, 0, False, False, False, "", "", "")
            Mprint.PictPages()
        Else
            RstRslt1.Close()
            ' When no rows match, nothing is shown and message 18 is raised.
            ErrMess(18, "", "", 0)
        End If
        RstRslt1 = Nothing
    End Sub
    ''' <summary>
    ''' Reads every employment period for the current row's Ccode and Ecode from ErgDates. It
    ''' narrows MinDt and widens Maxdt, both ByRef, to the part of those periods that falls inside
    ''' Etos.
    ''' </summary>
    Private Sub FixDates_AnalytMisth(ByVal RstRslt1 As Recordset, ByRef MinDt As String, ByRef Maxdt As String, ByVal Etos As Short)
        Dim RstRslt2 As ADODB.Recordset = New Recordset

        RstRslt2.Open("Select Dpros,Dapol From ErgDates Where Ccode='" & _
                      Replace(CStr(RstRslt1.Fields(0).Value), "'", "''") & "' And Ecode='" & Replace(CStr(RstRslt1.Fields(1).Value), "'", "''") & _
                      "' Order By Ccode,Ecode,Dpros", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If RstRslt2.RecordCount > 0 Then
            RstRslt2.MoveFirst()
            Do While Not RstRslt2.EOF
                ' Dates are compared as fixed-width yyyymmdd strings. Hired before Etos and
                ' leaving in Etos, later or not at all means the year is counted from 1 January. Example:
                ' Etos 2021, Dpros 20190310, Dapol blank gives 20210101.
                If Left(RstRslt2.Fields(0).Value, 4) < CStr(Etos) And _
                (Left(RstRslt2.Fields(1).Value, 4) >= CStr(Etos) Or _
                 Trim(Left(RstRslt2.Fields(1).Value, 4)) = "") Then MinDt = Etos & "0101"
                ' Example with Etos 2021 and a period from 20210415 to 20211130, starting from the
                ' sentinels: MinDt becomes 20210415 and Maxdt becomes 20211130. A later period in
                ' the same year can only raise Maxdt.
                If Left(RstRslt2.Fields(0).Value, 4) = CStr(Etos) And RstRslt2.Fields(0).Value < MinDt Then MinDt = RstRslt2.Fields(0).Value
                If Left(RstRslt2.Fields(1).Value, 4) = CStr(Etos) And RstRslt2.Fields(1).Value > Maxdt Then Maxdt = RstRslt2.Fields(1).Value
                ' Someone hired by Etos and leaving after the year, or with no end date, is
                ' counted to 31 December, for example 20211231 for Etos 2021.
                If Left(RstRslt2.Fields(0).Value, 4) <= CStr(Etos) And _
              (Left(RstRslt2.Fields(1).Value, 4) > CStr(Etos) Or _
               Trim(Left(RstRslt2.Fields(1).Value, 4)) = "") Then Maxdt = Etos & "1231"
                RstRslt2.MoveNext()
            Loop
        End If
        RstRslt2.Close()
        RstRslt2 = Nothing
    End Sub
End Module
