' Gathers the records and totals behind one printed form, chosen by Lsel, and then optionally
' saves the result to PDF and mails it. LoadData builds a SELECT on the shared connection MisCon
' and opens it into the shared recordsets RstRslt1 or RstRslt3. The query is scoped to the company
' code in the 10-character slot of Lrec at RecCnt, or to Lrec as a whole, and often narrowed by
' Lrst, Lypo, Lapo, Leos and Letos. Some branches first add figures into the shared Sums, Dimina
' or ApodSums arrays, then call ShowEntypo (or ShowOneBeb), which reads those recordsets and
' arrays. When a company yields nothing, several branches step RecCnt by 10 in the way Direction
' says, or call NextRec/PrevRec. Errors go to ExtErr, which closes the form for one error number
' and otherwise resumes at the next statement.
Imports ADODB

Partial Public Class Entypa
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The caller must set Lsel, Lrec, RecCnt, Direction and the period and filter fields before
    ''' calling. In most branches the recordset passed to ShowEntypo is left open when this method
    ''' returns, so whatever runs after ShowEntypo decides when it is closed.
    ''' </summary>
    Private Sub LoadData()

        Dim Pmp As Lbprint
        ' AaJan gets 1 to 6 from the pair of months that holds Leos and is passed to LoadRest.
        ' HPol1 picks the Sums row in the branches that group by EypalOrom.
        Dim AaJan As Byte, HPol1 As Byte

        ' These accumulators hold one group's figures in the branch keyed on the first nine
        ' characters of Eafm. They are handed to GetPlhr at each group break and reset afterwards.
        Dim AaApol As Integer, AaPol As Integer
        Dim AaPols(1) As Integer, AaAss As Integer
        ' LASym(0) and LASym(1) hold the user's yes/no answers to the two bonus-inclusion prompts.
        ' They change how the period condition is bracketed in the SQL.
        Dim LASym(1) As Boolean
        ' TcodNo walks the 100 entries of Tcod when a KtamCod slot is matched in the branch that
        ' fills ApodSums.
        Dim TcodNo As Short
        Dim ApoJan As Boolean, TestP As Boolean

        ' Every runtime error jumps to ExtErr, and most of them resume at the statement after the
        ' one that failed. A failed Open or Close therefore does not stop this method.
        On Error GoTo ExtErr

        ' RstRslt1 is closed before any branch reopens it. If it is already closed, the error goes
        ' to ExtErr and execution simply continues here.
        RstRslt1.Close()

        ' Each Case serves one group of Lsel values. It decides the query, the recordset used, any
        ' totals gathered, and whether ShowEntypo, ShowOneBeb, NextRec or PrevRec runs next.
        Select Case Lsel

            Case 0                                                              'Μηνα
                TestP = False
                Call LoadParam()
                ' Only Letos(0) up to 2018 totals the rows here. Later values are handed to
                ' CalcProsMonth in the Else part, and both paths end in the same Sums test.
                If Letos(0) <= 2018 Then
                    ApoJan = False
                    ' ApoJan is True when Lapo is not 0, or when Lapo is 0 and Leos is even. For
                    ' example, Lapo=0 and Leos=4 gives True, and Leos=3 gives False. It only gates
                    ' the EypalOrom 3-6 cases and only while Letos(0) is 2013 or less.
                    If (Lapo = 0 And (Leos Mod 2 = 0)) Or Lapo <> 0 Then
                        ApoJan = True
                    End If


                    ' Rows 0 to 3 and columns 0 to 11 of Sums are cleared before anything is
                    ' added. Row 0 takes EypalOrom 4, row 1 takes 0 to 2, and row 2 takes 3, 5 and
                    ' 6. This loop never adds to row 3, but row 3 is still read in the total test
                    ' below.
                    For I = 0 To 3
                        Sums(I, 0) = 0  'Ημερομσθ
                        Sums(I, 1) = 0  'Πλήρες
                        Sums(I, 2) = 0  'Μερκό
                        Sums(I, 3) = 0  'Σύνολα
                        Sums(I, 4) = 0  'Δώρα
                        Sums(I, 5) = 0  'Επιδόματα
                        Sums(I, 6) = 0  'Απόδοση
                        Sums(I, 7) = 0  'Ειδ.Συσσωρευτής
                        Sums(I, 8) = 0  'ΟΑΕΔ
                        Sums(I, 9) = 0  'ΗΜΕΡΟΜΙΣΘΙΟ_ΑΚΑΔΗΜ
                        Sums(I, 10) = 0 'ΜΙΚΤΟ_ΑΚΑΔΗΜ
                        Sums(I, 11) = 0 'ΑΠΑΛΛΑΓΕΣ
                    Next

                    ' The loop reads this recordset by position, so the column order matters.
                    ' Positions 2 to 79 run from Kmisthos to Ksposo230, 80/81 are Kfmy1/Kfmy2,
                    ' 82/83 are KergazXart/KergodXart, 84/85 are KergazOga/KergodOga, 86 to 90 are
                    ' Kepidaxia1 to 5, 91 is KepidCod, 92 is KepidT, 117 is KeisfAll, 118 is
                    ' Kmonth and 119 is Kapod. Adding a column anywhere before these shifts them
                    ' all. With Lapo=0 the month range narrows to Leos alone.
                    Sql = "Select Kins.Ccode,Ergaz.EypalOrom,Kins.Kmisthos,Kins.Kaxia01,Kins.Kaxia02,Kins.Kaxia03,Kins.Kaxia04,Kins.Kaxia05,Kins.Kaxia06," & _
                          "Kins.Kaxia07,Kins.Kaxia08,Kins.Kaxia09,Kins.Kaxia10,Kins.Kaxia11,Kins.Kaxia12,Kins.Kaxia3,Kins.Kanadrom,Kins.Kprim," & _
                          "Kins.Kisol,Kins.Kprosdoro,Kins.Ksposo101,Kins.Ksposo102,Kins.Ksposo103,Kins.Ksposo104,Kins.Ksposo105,Kins.Ksposo106,Kins.Ksposo107," & _
                          "Kins.Ksposo108,Kins.Ksposo109,Kins.Ksposo110,Kins.Ksposo111,Kins.Ksposo112,Kins.Ksposo113,Kins.Ksposo114,Kins.Ksposo115,Kins.Ksposo116," & _
                          "Kins.Ksposo117,Kins.Ksposo118,Kins.Ksposo119,Kins.Ksposo120,Kins.Ksposo121,Kins.Ksposo122,Kins.Ksposo123,Kins.Ksposo124,Kins.Ksposo125," & _
                          "Kins.Ksposo126,Kins.Ksposo127,Kins.Ksposo128,Kins.Ksposo129,Kins.Ksposo130,Kins.Ksposo201,Kins.KsPoso202,Kins.Ksposo203,Kins.Ksposo204," & _
                          "Kins.Ksposo205,Kins.Ksposo206,Kins.Ksposo207,Kins.Ksposo208,Kins.Ksposo209,Kins.Ksposo210,Kins.Ksposo211,Kins.Ksposo212,Kins.Ksposo213," & _
                          "Kins.Ksposo214,Kins.Ksposo215,Kins.Ksposo216,Kins.Ksposo217,Kins.Ksposo218,Kins.Ksposo219,Kins.Ksposo220,Kins.Ksposo221,Kins.Ksposo222," & _
                          "Kins.Ksposo223,Kins.Ksposo224,Kins.Ksposo225,Kins.Ksposo226,Kins.Ksposo227,Kins.Ksposo228,Kins.Ksposo229,Kins.Ksposo230,Kins.Kfmy1,Kins.Kfmy2," & _
                          "Kins.KergazXart,Kins.KergodXart,Kins.KergazOga,Kins.KergodOga,Kins.Kepidaxia1,Kins.Kepidaxia2,Kins.Kepidaxia3,Kins.Kepidaxia4,Kins.Kepidaxia5," & _
                          "Kins.KepidCod,Kins.KepidT, " & _
                          "Kins.KergazAx11,Kins.KergazAx12,Kins.KergazAx13,Kins.KergazAx14,Kins.KergazAx15,Kins.KergazAx16,Kins.KergazAx17,Kins.KergazAx18,Kins.KergazAx19,Kins.KergazAx110," & _
                          "Kins.KergazAx111,Kins.KergazAx112,Kins.KergazAx21,Kins.KergazAx22,Kins.KergazAx23,Kins.KergazAx24,Kins.KergazAx25,Kins.KergazAx26,Kins.KergazAx27,Kins.KergazAx28," & _
                          "Kins.KergazAx29,Kins.KergazAx210,Kins.KergazAx211,Kins.KergazAx212,Kins.KeisfAll,Kins.Kmonth,Kins.Kapod From " & _
                          "Kins Inner Join Ergaz On (Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode) " & _
                          "Where Kapod In (0,1,2,3,4,5,6,7,8) And Kins.Ketos=" & Letos(0) & " And " & _
                          "Kins.Kmonth>=" & IIf(Lapo = 0, Leos, Lapo) & " " & _
                          "And Kins.Kmonth<=" & Leos & " " & _
                          "And Kins.Ccode='" & Trim(Mid(Lrec, RecCnt, 10)) & "' " & _
                          "And Ergaz.Efmy=1 " & IIf(Loikodom = False, " And Ergaz.Eoikodom=0", "") & _
                          " Order By Kins.Ccode,Kins.Ketos,Kins.Kmonth"

                    ' A keyset cursor is used so that RecordCount gives the real row count before
                    ' the loop starts.
                    RstRslt1.Open(Sql, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                    If RstRslt1.RecordCount > 0 Then
                        RstRslt1.MoveFirst()
                        Do
                            ' Work starts each row at KepidT (position 92).
                            Work = RstRslt1.Fields(92).Value

                            ' Adds the 78 amount columns from Kmisthos through Ksposo230 into
                            ' Work.
                            For I = 2 To 79

                                Work += RstRslt1.Fields(I).Value

                                If I <= 6 Then
                                    If Trim(Mid(RstRslt1.Fields(91).Value, (I - 2) * 4 + 1, 4)) <> "" Then
                                        ' The matching Kepidaxia amount (position I+84, that is 86
                                        ' to 90) is added to Work only when the Epi row has
                                        ' EpFmy=1 or the serial number ends in one of the two
                                        ' listed suffixes. An unknown code adds nothing.
                                        RstRslt2.Open("Select EpFmy From Epi Where Epcode='" & Mid(RstRslt1.Fields(91).Value, (I - 2) * 4 + 1, 4) & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                                        If RstRslt2.RecordCount > 0 Then
                                            If RstRslt2.Fields(0).Value = 1 Or
                                               (Strings.Right(Appl.SerialNo, 5) = "50358") Or
                                               (Strings.Right(Appl.SerialNo, 5) = "51309") Then
                                                Work += RstRslt1.Fields(I + 84).Value
                                            End If
                                        End If
                                        ' RstRslt2 is closed after each lookup so it can be
                                        ' reopened for the next slot.
                                        RstRslt2.Close()
                                    End If
                                End If

                            Next

                            ' The row is routed by EypalOrom (position 1) to one of the three Sums
                            ' rows.
                            Select Case RstRslt1.Fields(1).Value

                                Case 0, 1, 2
                                    ' When Lapo is 0, only rows whose Kmonth equals Leos are
                                    ' counted. When Lapo is set, every row in the queried range
                                    ' counts.
                                    If ((Lapo = 0 And RstRslt1.Fields(118).Value = Leos) Or Lapo <> 0) Then
                                        ' Kapod 5 rows are kept apart in columns 9 and 10, so they
                                        ' never enter the totals in columns 0 to 3 and 7.
                                        If RstRslt1.Fields(119).Value <> 5 Then
                                            Sums(1, 0) += Work
                                            Sums(1, 1) += RstRslt1.Fields(80).Value + RstRslt1.Fields(81).Value
                                            Sums(1, 7) += RstRslt1.Fields(117).Value    'ΕΙΔΙΚΟΣ_ΑΠΟΘ
                                            Sums(1, 2) += RstRslt1.Fields(82).Value + RstRslt1.Fields(83).Value 'ΜΕΡΙΚΗ ΑΠΟΔΟΣΗ
                                            Sums(1, 3) += RstRslt1.Fields(84).Value + RstRslt1.Fields(85).Value 'ΣΥΝΟΛΟ ΑΠΟΔΟΧΩΝ
                                        Else
                                            Sums(1, 9) += Work
                                            Sums(1, 10) += RstRslt1.Fields(80).Value + RstRslt1.Fields(81).Value '    SΑΚΑΔΗΜ
                                        End If
                                    End If

                                ' For EypalOrom 3, 5 and 6, rows count under the month rule when
                                ' Letos(0) is 2014 or later. When Letos(0) is 2013 or earlier,
                                ' rows count only if ApoJan is True. For example, Letos(0)=2012,
                                ' Lapo=0, Leos=3 adds nothing here.
                                Case 3, 5, 6
                                    'Lmp--------------------------------------------------------------------------------------------------------3
                                    If (((ApoJan = True) And (Letos(0) <= 2013)) Or
                                        ((Letos(0) >= 2014) And (((Lapo = 0 And RstRslt1.Fields(118).Value = Leos) Or Lapo <> 0)))) Then

                                        ' A row with zero Kfmy1+Kfmy2 puts its Work into column 9
                                        ' instead of columns 0 and 1. Here KeisfAll goes into
                                        ' column 1 rather than column 7.
                                        If (RstRslt1.Fields(80).Value + RstRslt1.Fields(81).Value) <> 0 Then
                                            Sums(2, 0) += Work
                                            Sums(2, 1) += RstRslt1.Fields(80).Value + RstRslt1.Fields(81).Value + RstRslt1.Fields(117).Value
                                        Else    '  ΑΚΑΔΗΜ
                                            Sums(2, 9) += Work
                                        End If
                                        Sums(2, 2) += RstRslt1.Fields(82).Value + RstRslt1.Fields(83).Value 'ΜΕΡΙΚΗ_ΑΠΟΔΟΣΗ
                                        Sums(2, 3) += RstRslt1.Fields(84).Value + RstRslt1.Fields(85).Value 'ΣΥΝΟΛΟ_ΑΠΟΔΟΧΩΝ
                                    End If

                                ' In VB, And binds tighter than Or, so this condition groups
                                ' exactly like the one for EypalOrom 3, 5 and 6.
                                Case 4
                                    'Ευρωβρεφους------------------------------------------------------------------------------------------------4
                                    If (ApoJan = True) And (Letos(0) <= 2013) Or
                                       ((Letos(0) >= 2014) And (((Lapo = 0 And RstRslt1.Fields(118).Value = Leos) Or Lapo <> 0))) Then

                                        Sums(0, 0) += Work
                                        Sums(0, 1) += RstRslt1.Fields(80).Value + RstRslt1.Fields(81).Value     'ΠΛΗΡΗΣ_ΕΒ
                                        Sums(0, 2) += RstRslt1.Fields(82).Value + RstRslt1.Fields(83).Value     'ΜΕΡΙΚΗ_ΕΒ
                                        Sums(0, 3) += RstRslt1.Fields(84).Value + RstRslt1.Fields(85).Value     'Σύνολα
                                        Sums(0, 7) += RstRslt1.Fields(117).Value    'ΕΙΔΙΚΟΣ_ΑΠΟΘ

                                    End If

                            End Select

                            RstRslt1.MoveNext()

                        Loop Until RstRslt1.EOF

                    End If

                    ' In Lshow mode, a cross-check counts Ergaz rows (EypalOrom 2 or less) for the
                    ' company that have a blank Dapol or a Dapol on or after the month following
                    ' Leos.
                    If Lshow Then

                        ' The yyyyMM bound is Letos(0) joined with Leos+1 padded to two digits.
                        ' For example, Letos(0)=2016 and Leos=3 give '201604'.
                        If Leos < 12 Then
                            ErgRslt.Open("Select Count(*) From Ergaz Where EypalOrom<=2 And Ccode='" & Trim(Mid(Lrec, RecCnt, 10)) & "' And " &
                                         "Exists (Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And " &
                                         "(Rtrim(Dapol)='' Or Left(Dapol,6)>='" & Letos(0) & IIf(Leos + 1 <= 9, "0" & Leos + 1, Leos + 1) & "'))",
                                         MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                        Else
                            ' When Leos is 12, the bound rolls over to January of the next year.
                            ' For example, 2016 gives '201701'.
                            ErgRslt.Open("Select Count(*) From Ergaz Where EypalOrom<=2 And Ccode='" & Trim(Mid(Lrec, RecCnt, 10)) & "' And " &
                                         "Exists (Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And " &
                                         "(Rtrim(Dapol)='' Or Left(Dapol,6)>='" & Letos(0) + 1 & "01'))",
                                         MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                        End If
                        TestP = ErgRslt.Fields(0).Value <> 0
                        ' Message 107 appears when rows were summed but the cross-check found no
                        ' matching employee.
                        If RstRslt1.RecordCount > 0 And ErgRslt.Fields(0).Value = 0 Then
                            Call ErrMess(107, "", "", 0)
                        End If

                        ErgRslt.Close()
                        ' ErgRslt is released here, so any later Open on it needs a new Recordset
                        ' assigned first.
                        ErgRslt = Nothing

                    End If


                    ' Leos is mapped to its two-month pair. For example, 7 or 8 gives 4, and 11 or
                    ' 12 gives 6. A Leos outside 1 to 12 leaves AaJan at 0.
                    Select Case Leos
                        Case 1, 2
                            AaJan = 1
                        Case 3, 4
                            AaJan = 2
                        Case 5, 6
                            AaJan = 3
                        Case 7, 8
                            AaJan = 4
                        Case 9, 10
                            AaJan = 5
                        Case 11, 12
                            AaJan = 6
                    End Select

                    ' LoadRest runs after the row loop, so it sees the Sums built above.
                    Call LoadRest(AaJan)

                Else
                    ' For Letos(0) after 2018, the totals come from CalcProsMonth. It receives the
                    ' company code, year, Leos, Sums and the Loikodom/Lnayt flags instead of
                    ' running the query above.
                    CalcProsMonth(Pmp, Trim(Mid(Lrec, RecCnt, 10)), Letos(0), Leos, Sums, 0, 0, Loikodom, Lnayt)
                End If

                ' The form is shown when any of the listed Sums cells is nonzero, or when Lshow or
                ' Lpdf forces it. Sums(0,0), Sums(2,0) and Sums(2,9) are not part of this test.
                If Sums(0, 1) + Sums(0, 2) + Sums(0, 3) + Sums(0, 7) +
                   Sums(1, 0) + Sums(1, 1) + Sums(1, 2) + Sums(1, 3) + Sums(1, 7) + Sums(1, 9) +
                   Sums(2, 1) + Sums(2, 2) + Sums(2, 3) +
                   Sums(3, 1) + Sums(3, 2) + Sums(3, 3) <> 0 Or
                   Lshow Or Lpdf Then
                    Call ShowEntypo()
                Else
                    ' An empty company is skipped in the current browsing direction, where
                    ' Direction 0 means forward.
                    If Direction = 0 Then
                        Call NextRec()
                    Else
                        Call PrevRec()
                    End If
                End If

            ' Builds per-employee and per-month figures for the Lkin group. Employees are grouped
            ' by the first nine characters of Eafm and summed into Dimina by month.
            Case 1

                ' Oeafm starts blank so the first row always opens a new group without calling
                ' GetPlhr.
                Oeafm = ""
                HPol1 = 0
                AaApol = 0
                AaPol = 0
                AaPols(0) = 0
                AaPols(1) = 0
                AaAss = 0
                ' Only rows 0 to 3 of Sums are cleared, in columns 0 to 6. Dimina is cleared for
                ' all twelve rows, one per month, in columns 0 to 5.
                For I = 0 To 11
                    If I <= 3 Then  'Σύνολα Έλεγχου
                        Sums(I, 0) = 0
                        Sums(I, 1) = 0
                        Sums(I, 2) = 0
                        Sums(I, 3) = 0
                        Sums(I, 4) = 0
                        Sums(I, 5) = 0
                        Sums(I, 6) = 0
                    End If
                    Dimina(I, 0) = 0
                    Dimina(I, 1) = 0
                    Dimina(I, 2) = 0
                    Dimina(I, 3) = 0
                    Dimina(I, 4) = 0
                    Dimina(I, 5) = 0
                Next

                ' When no year is set, the year of Sdate is used.
                If Letos(0) = 0 Then Letos(0) = Year(Sdate)

                Call LoadParam()


                ' Positions here differ from the monthly query. 2 to 91 keep the same meaning, 92
                ' to 103 are KergazAx11 to 112, 104 to 115 are KergazAx21 to 212, 116 is KtamCod,
                ' 117 is Eafm, 118 is Kmonth, 119 is Keee, 120 is KepidT, 121/122 are Kmee1/Kmee2,
                ' 123 is Itsmede and 124 is KeisfAll. Lkin 1 selects EypalOrom 2 or less (plus 4
                ' when Lemp), Lkin 2 selects 3 or 5, and any other value selects 4. Sorting by
                ' Eafm keeps each group's rows together.
                Sql = "Select Kins.Ccode,Ergaz.EypalOrom,Kins.Kmisthos,Kins.Kaxia01,Kins.Kaxia02,Kins.Kaxia03,Kins.Kaxia04,Kins.Kaxia05,Kins.Kaxia06," & _
                      "Kins.Kaxia07,Kins.Kaxia08,Kins.Kaxia09,Kins.Kaxia10,Kins.Kaxia11,Kins.Kaxia12,Kins.Kaxia3,Kins.Kanadrom,Kins.Kprim," & _
                      "Kins.Kisol,Kins.Kprosdoro,Kins.Ksposo101,Kins.Ksposo102,Kins.Ksposo103,Kins.Ksposo104,Kins.Ksposo105,Kins.Ksposo106,Kins.Ksposo107," & _
                      "Kins.Ksposo108,Kins.Ksposo109,Kins.Ksposo110,Kins.Ksposo111,Kins.Ksposo112,Kins.Ksposo113,Kins.Ksposo114,Kins.Ksposo115,Kins.Ksposo116," & _
                      "Kins.Ksposo117,Kins.Ksposo118,Kins.Ksposo119,Kins.Ksposo120,Kins.Ksposo121,Kins.Ksposo122,Kins.Ksposo123,Kins.Ksposo124,Kins.Ksposo125," & _
                      "Kins.Ksposo126,Kins.Ksposo127,Kins.Ksposo128,Kins.Ksposo129,Kins.Ksposo130,Kins.Ksposo201,Kins.KsPoso202,Kins.Ksposo203,Kins.Ksposo204," & _
                      "Kins.Ksposo205,Kins.Ksposo206,Kins.Ksposo207,Kins.Ksposo208,Kins.Ksposo209,Kins.Ksposo210,Kins.Ksposo211,Kins.Ksposo212,Kins.Ksposo213," & _
                      "Kins.Ksposo214,Kins.Ksposo215,Kins.Ksposo216,Kins.Ksposo217,Kins.Ksposo218,Kins.Ksposo219,Kins.Ksposo220,Kins.Ksposo221,Kins.Ksposo222," & _
                      "Kins.Ksposo223,Kins.Ksposo224,Kins.Ksposo225,Kins.Ksposo226,Kins.Ksposo227,Kins.Ksposo228,Kins.Ksposo229,Kins.Ksposo230,Kins.Kfmy1,Kins.Kfmy2," & _
                      "Kins.KergazXart,Kins.KergodXart,Kins.KergazOga,Kins.KergodOga,Kins.Kepidaxia1,Kins.Kepidaxia2,Kins.Kepidaxia3,Kins.Kepidaxia4,Kins.Kepidaxia5," & _
                      "Kins.KepidCod,Kins.KergazAx11,Kins.KergazAx12,Kins.KergazAx13,Kins.KergazAx14,Kins.KergazAx15,Kins.KergazAx16,Kins.KergazAx17,Kins.KergazAx18,Kins.KergazAx19,Kins.KergazAx110," & _
                      "Kins.KergazAx111,Kins.KergazAx112,Kins.KergazAx21,Kins.KergazAx22,Kins.KergazAx23,Kins.KergazAx24,Kins.KergazAx25,Kins.KergazAx26,Kins.KergazAx27,Kins.KergazAx28," & _
                      "Kins.KergazAx29,Kins.KergazAx210,Kins.KergazAx211,Kins.KergazAx212,Kins.KtamCod,Ergaz.Eafm,Kins.Kmonth,Kins.Keee,Kins.KepidT,Kins.Kmee1,Kins.Kmee2,KinsIst.Itsmede,Kins.KeisfAll,Kins.Ecode From " & _
                      "(Kins Inner Join Ergaz On Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode) Inner Join KinsIst On Kins.Ccode=KinsIst.Ccode And Kins.Ecode=KinsIst.Ecode And " & _
                      "Kins.Ketos=KinsIst.Ietos And Kins.Kmonth=KinsIst.Imonth And Kins.Kapod=KinsIst.Iapod " & _
                      " Where Kapod In (0,1,2,3,4,5,6,7,8) And (Ergaz.EypalOrom" & IIf(Lkin = 1, "<=2" & IIf(Lemp, " Or Ergaz.EypalOrom=4", ""), IIf(Lkin = 2, "=3 Or Ergaz.EypalOrom=5", "=4")) & ")" &
                      " And Ergaz.Efmy=1 And Kins.Kapod<>5 And Kins.Ketos=" & Letos(0) & " And" &
                      " Kins.Ccode='" & Trim(Mid(Lrec, RecCnt, 10)) & "'" & IIf(Loikodom = False, " And Ergaz.Eoikodom=0", "") &
                      " Order By Kins.Ccode,Ergaz.Eafm,Ergaz.Ecode,Kins.Ketos,Kins.Kmonth DESC"

                RstRslt1.Open(Sql, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If RstRslt1.RecordCount > 0 Then
                    RstRslt1.MoveFirst()
                    If Lkin <> 1 Then HPol1 = 0
                    Do
                        If Lkin = 1 Then
                            ' A group break happens when the first nine characters of Eafm change.
                            ' GetPlhr is called for the finished group before the accumulators are
                            ' reset. By then RstRslt1 already sits on the new group's first row.
                            If Oeafm = "" Or (Oeafm <> Strings.Left(RstRslt1.Fields(117).Value, 9)) Then
                                If Oeafm <> "" And Lkin = 1 Then
                                    Call GetPlhr(HPol1, AaPol, AaApol, AaPols, AaAss, Sums, RstRslt2, Letos, Lkin, RstRslt1)
                                End If
                                AaApol = 0  'ΑΠΟΔΟΧΕΣ ΜΗΝΑ
                                AaPol = 0   'ΣΥΝΟΛΟ ΑΠΟΔΟΧΩΝ
                                AaPols(0) = 0   'ΑΠΟΔΟΧΕΣ ΔΩΡΩΝ ΠΑΣΧΑ
                                AaPols(1) = 0   'ΑΠΟΔΟΧΕΣ ΔΩΡΩΝ ΧΡΙΣΤΟΥΓΕΝΝΑ
                                AaAss = 0       'ΑΠΟΔΟΧΕΣ ΑΣΦΑΛΙΣΤΕΚΟΙ ΦΟΡΕΙΣ
                                Oeafm = Strings.Left(RstRslt1.Fields(117).Value, 9)
                            End If
                        End If

                        ' Work starts at KepidT, which is at position 120 in this query.
                        Work = RstRslt1.Fields(120).Value  'ΔΙΑΜΙΝΑΙΔΙΚΗ      'Lmp

                        For I = 2 To 79
                            'Lmp-----------------------------------------------------------------------------------------------------------------1

                            Work += RstRslt1.Fields(I).Value

                            ' This is the same five-slot Epi lookup as in the monthly branch, but
                            ' with no serial-number exception.
                            If I <= 6 Then
                                If Not Trim(Mid(RstRslt1.Fields(91).Value, (I - 2) * 4 + 1, 4)) = "" Then
                                    RstRslt2.Open("Select EpFmy From Epi Where Epcode='" & Mid(RstRslt1.Fields(91).Value, (I - 2) * 4 + 1, 4) & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                                    If RstRslt2.RecordCount > 0 Then
                                        If RstRslt2.Fields(0).Value = 1 Then
                                            Work += RstRslt1.Fields(I + 84).Value
                                        End If
                                    End If
                                    RstRslt2.Close()
                                End If
                            End If

                            If I <= 13 Then
                                If Trim(Mid(RstRslt1.Fields(116).Value, (I - 2) * 4 + 1, 4)) <> "" Then
                                    RstRslt2.Open("Select TtamEpag,Tcalc From Tam Where Tcode='" & Mid(RstRslt1.Fields(116).Value, (I - 2) * 4 + 1, 4) & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                                    If RstRslt2.RecordCount > 0 Then
                                        ' Coded amounts count only when the Tam row has TtamEpag
                                        ' other than 1 and Tcalc 0. A code with no Tam row adds
                                        ' nothing.
                                        If (RstRslt2.Fields(0).Value <> 1 And RstRslt2.Fields(1).Value = 0) Then
                                            AaPol = AaPol + RstRslt1.Fields(I + 90).Value + RstRslt1.Fields(I + 102).Value
                                        End If
                                    End If
                                    RstRslt2.Close()
                                Else
                                    ' A blank code slot always adds its two amounts.
                                    AaPol = AaPol + RstRslt1.Fields(I + 90).Value + RstRslt1.Fields(I + 102).Value
                                End If
                            End If

                        Next
                        'Lmp-----------------------------------------------------------------------------------------------------------------2

                        AaApol += Work
                        ' Keee is subtracted, and so is Kmee1+Kmee2 when Itsmede is 1. For
                        ' example, with AaPol 1000, Keee 50, Itsmede 1, Kmee1 20 and Kmee2 10, the
                        ' result is 920.
                        AaPol = AaPol - RstRslt1.Fields(119).Value - IIf(RstRslt1.Fields(123).Value = 1, RstRslt1.Fields(121).Value + RstRslt1.Fields(122).Value, 0)  'ΑΠΟΥΣΙΕΣ
                        ' Only AaPols(0) is added to here; AaPols(1) stays at the 0 set at the
                        ' group start.
                        AaPols(0) += RstRslt1.Fields(80).Value + RstRslt1.Fields(81).Value
                        AaAss += RstRslt1.Fields(124).Value

                        I = RstRslt1.Fields(118).Value - 1

                        ' For Lkin 2, rows with zero Kfmy1+Kfmy2 put their Work into Dimina(11,5)
                        ' instead of the month's column 0.
                        If (RstRslt1.Fields(80).Value + RstRslt1.Fields(81).Value) <> 0 Or Lkin <> 2 Then
                            Dimina(I, 0) += Work                                       'ΑΠΑΣΧΟΛ
                        Else
                            Dimina(11, 5) += Work
                        End If

                        Dimina(I, 1) += RstRslt1.Fields(80).Value + RstRslt1.Fields(81).Value   'ΠΛΗΡΗΣ ΕΒ
                        Dimina(I, 2) += RstRslt1.Fields(82).Value + RstRslt1.Fields(83).Value   'ΜΕΡΙΚΗ ΕΒ
                        Dimina(I, 3) += RstRslt1.Fields(84).Value + RstRslt1.Fields(85).Value   'Σύνολα
                        Dimina(I, 4) += RstRslt1.Fields(124).Value 'Ειδικον Συσσ}ρευτή

                        RstRslt1.MoveNext()

                    Loop Until RstRslt1.EOF

                    ' After the loop the last group has had no break, so it is handed to GetPlhr
                    ' here.
                    If Lkin = 1 Then
                        Call GetPlhr(HPol1, AaPol, AaApol, AaPols, AaAss, Sums, RstRslt2, Letos, Lkin, RstRslt1)
                    End If

                End If

                ' AaApol here is whatever the last group left in it after the final GetPlhr call.
                If Sums(0, 1) + Sums(1, 1) + AaApol <> 0 Or Lshow Then

                    Call ShowEntypo()

                End If

            ' Finds the first company slot, going from RecCnt in Direction, that has Kins rows
            ' matching all the filters. It then skips LpageNo pages and hands over to ShowEntypo.
            Case 2

                FlEmail = ""
                ' MisEmail.Txt from the program folder is read only when Lemail is 2. File number
                ' 1 is hard-coded, so it must not already be open.
                If Dir(My.Application.Info.DirectoryPath & "\MisEmail.Txt") <> "" And
                   Lemail = 2 Then
                    FileOpen(1, My.Application.Info.DirectoryPath & "\MisEmail.Txt", OpenMode.Binary, OpenAccess.ReadWrite, OpenShare.Shared)
                    If LOF(1) <> 0 Then
                        ' FlEmail is sized to the file length before FileGet reads into it from
                        ' position 1. An empty file leaves FlEmail as the empty string.
                        FlEmail = New String(" "c, CInt(LOF(1)))
                        FileGet(1, FlEmail, 1, False)
                    End If
                    FileClose(1)
                End If

                ' Each pass tries one company slot and leaves the loop with Exit Do as soon as
                ' rows are found or no further slot can be tried.
                Do

                    ' RstRslt3 is closed before every reopen. On the first pass it may already be
                    ' closed, and that error is resumed past.
                    RstRslt3.Close()
                    RstRslt3.Open("Select Cepon,Codos,Cpolh,Ctk,CafmTayf,CapoKeim,Clogo,ClogoWid,ClogoHei From Company Where Ccode='" & Trim(Mid(Lrec, RecCnt, 10)) & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)

                    If RstRslt3.RecordCount > 0 Then

                        ' LoadDtComp runs only when the Company row exists.
                        Call LoadDtComp(Trim(Mid(Lrec, RecCnt, 10)), Letos(0))

                        ' CapoKeim (position 5) is a file path loaded into Rkeim, and Clogo
                        ' (position 6) is an image file path. Either is skipped when blank.
                        If Trim(RstRslt3.Fields(5).Value) <> "" Then
                            Rkeim.LoadFile(RstRslt3.Fields(5).Value)
                        End If

                        If Trim(RstRslt3.Fields(6).Value) <> "" Then
                            Temp(2).Image = System.Drawing.Image.FromFile(RstRslt3.Fields(6).Value)
                        End If

                        ' Unlike the monthly branch, Lapo is used as it is here. A Lapo of 0
                        ' therefore takes every month up to Leos.
                        Sql = "Select Ergaz.*,(Select Cline From Codes Where Ccode='09' + Ergaz.Etrap) As Trap," &
                              "Kins.Ketos,Kins.Kmonth,Kins.Kapod,(Select Cline From Codes Where Ccode='01' + Ergaz.Eeidik) As Eidik," &
                              "(Select Cline From Codes Where Ccode='05' + Left(Ergaz.EcostCod,4)) As Kkost " &
                              "From (Kins Inner Join Ergaz On (Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode)) " &
                              "Inner Join KinsIst On (Kins.Ccode=KinsIst.Ccode And Kins.Ecode=KinsIst.Ecode And " &
                              "Kins.Ketos=KinsIst.Ietos And Kins.Kmonth=KinsIst.Imonth And Kins.Kapod=KinsIst.Iapod) " &
                              "Where Kins.OthPrg=0 And Kins.Ketos=" & Letos(0) & " And Kins.Kmonth>=" & Lapo & " And Kins.Kmonth<=" & Leos & " " &
                              "And Kins.Ccode='" & Trim(Mid(Lrec, RecCnt, 10)) & "'"

                        If Loikodom = False Then Sql = Sql & " And Ergaz.Eoikodom=0"

                        ' One serial-number suffix narrows the rows to Ekathg '0006'.
                        If Strings.Right(Appl.SerialNo, 5) = "50416" Then Sql = Sql & " And Ergaz.Ekathg='0006'"

                        ' The IypalOrom filter is skipped only when both Lele and Lemp are set.
                        ' Otherwise the list is 0,1,2 plus 3 for Lele and 4,5 for Lemp. For
                        ' example, Lele True and Lemp False give (0,1,2,3).
                        If Not (Lele And Lemp) Then 'Λεύκωμα
                            Sql = Sql & " And KinsIst.IypalOrom In (0,1,2"
                            If Lele = True Then Sql = Sql & ",3"
                            If Lemp = True Then Sql = Sql & ",4,5"
                            Sql = Sql & ")"
                        End If

                        ' LKK matches the first four characters of EcostCod.
                        If LKK <> "" Then Sql = Sql & " And Left(Ergaz.EcostCod,4)='" & LKK & "'"

                        Sql = Sql & " And Kins.Kapod In ("

                        For I = 0 To 8
                            If Mid(LapodEpil, I + 1, 1) = "1" Then Sql = Sql & I & ","
                        Next

                        ' When the second flag is set and the year is 2020, Kapod 10 is also
                        ' included.
                        If Mid(LapodEpil, 2, 1) = "1" And (Letos(0) = 2020) Then Sql = Sql & "10,"

                        ' The trim removes the trailing comma left by the last value added.
                        Sql = Strings.Left(Sql, Len(Sql) - 1) & ")"

                        ' LproNo picks the column: 0 tests Kprokat1 and 3 tests Kprokat4.
                        If Lprokat = True Then
                            Sql = Sql & " And Kins.Kprokat" & LproNo + 1 & "<>0"
                        End If

                        ' Lypo is laid out as characters 1 to 4 for the low Kypo bound, 5 to 8 for
                        ' the high bound, and 9 to 12 for a Like pattern. When the whole value
                        ' equals the default built here, no range clause is added.
                        If Lypo <> Space(4) & New String(Chr(255), 4) & "****" Then
                            Sql = Sql & " And Kins.Kypo>='" & Mid(Lypo, 1, 4) & "' And Kins.Kypo<='" & Mid(Lypo, 5, 4) & "'"
                        End If

                        ' A pattern of '****' adds no Like clause.
                        If Mid(Lypo, 9, 4) <> "****" Then
                            Sql = Sql & " And Kins.Kypo Like '" & Mid(Lypo, 9, 4) & "'"
                        End If

                        ' A leading '^' marks the range form of Lrst: characters 2 to 11 are the
                        ' low Ecode, 12 to 21 the high Ecode, and 22 to 31 a Like pattern.
                        ' Anything else is read as a list of 10-character Ecode slots.
                        If Strings.Left(Lrst, 1) = "^" Then
                            If Mid(Lrst, 2, Len(Lrst) - 1) <> Space(10) & New String(Chr(255), 10) & "**********" Then
                                Sql = Sql & " And Kins.Ecode>='" & Mid(Lrst, 2, 10) & "' And Kins.Ecode<='" & Mid(Lrst, 12, 10) & "'"
                            End If
                            If Mid(Lrst, 22, 10) <> "**********" Then
                                Sql = Sql & " And Kins.Ecode Like '" & Mid(Lrst, 22, 10) & "'"
                            End If
                        Else
                            ' Work is reused as a string position: 1, 11, 21 and so on while it is
                            ' below Len(Lrst).
                            If Trim(Lrst) <> "" Then
                                Work = 1
                                Sql = Sql & " And ("
                                Do
                                    Sql = Sql & "Kins.Ecode='" & Trim(Mid(Lrst, Work, 10)) & "' Or "
                                    Work += 10
                                Loop While Work < Len(Lrst)
                                ' Cutting five characters removes the last closing quote together
                                ' with ' Or ', and "')" puts the quote back and closes the group.
                                ' For example, one code A gives ( Kins.Ecode='A' ).
                                Sql = Strings.Left(Sql, Len(Sql) - 5) & "')"
                            End If
                        End If

                        ' Ltaxin 0 to 5 picks the sort order, and any other value adds no Order
                        ' By.
                        Select Case Ltaxin
                            Case 0
                                Sql = Sql & " Order By Ergaz.Eepon,Kins.Ketos,Kins.Kmonth,Kins.Kapod"
                            Case 1
                                Sql = Sql & " Order By Kins.Ketos,Kins.Kmonth,Ergaz.Eepon,Kins.Kapod"
                            Case 2
                                Sql = Sql & " Order By Kins.Kypo,Ergaz.Eepon,Kins.Ketos,Kins.Kmonth,Kins.Kapod"
                            Case 3
                                Sql = Sql & " Order By Kins.Kypo,Kins.Ketos,Kins.Kmonth,Ergaz.Eepon,Kins.Kapod"
                            Case 4
                                Sql = Sql & " Order By Left(Ergaz.EcostCod,4),Ergaz.Eepon,Kins.Ketos,Kins.Kmonth,Kins.Kapod"
                            Case 5
                                Sql = Sql & " Order By Left(Ergaz.EcostCod,4),Kins.Ketos,Kins.Kmonth,Ergaz.Eepon,Kins.Kapod"
                        End Select

                        RstRslt1.Open(Sql, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                        If RstRslt1.RecordCount > 0 Then

                            ' When Lemail is 2, the progress bar range is set to the row count.
                            If Lemail = 2 Then
                                PrtApodixi.ProgBar.Minimum = 0
                                PrtApodixi.ProgBar.Maximum = RstRslt1.RecordCount
                                PrtApodixi.ProgBar.Value = 0
                            End If

                            RstRslt1.MoveFirst()

                            ' LpageNo is changed in place. It is decremented, then doubled unless
                            ' Lanal or LchgPg is set, and that many rows are skipped. For example,
                            ' 3 becomes 4 rows skipped. A second call sees the changed value.
                            If LpageNo <> 0 Then
                                LpageNo -= 1
                                If Not Lanal And Not LchgPg Then
                                    LpageNo = LpageNo * 2
                                End If
                                For I = 1 To LpageNo
                                    RstRslt1.MoveNext()
                                    If RstRslt1.EOF Then Exit For
                                Next
                            End If

                            ' If the skip ran past the last row, ShowEntypo is not called, but the
                            ' loop still ends.
                            If Not RstRslt1.EOF Then Call ShowEntypo()

                            Exit Do

                        Else
                            ' When the company has no rows, the loop moves to the next slot only
                            ' in Lshow mode. Going forward it stops at the end of Lrec. Going back
                            ' from the first slot, it switches Direction to 0 and retries from
                            ' there.
                            RstRslt1.Close()
                            If Lshow Then
                                If Direction = 0 Then
                                    If RecCnt + 10 <= Len(Lrec) Then
                                        RecCnt += 10
                                    Else
                                        Exit Do
                                    End If
                                Else
                                    If RecCnt > 1 Then
                                        RecCnt -= 10
                                    Else
                                        Direction = 0
                                    End If
                                End If
                            Else
                                Exit Do
                            End If
                        End If
                    Else
                        ' A company code with no Company row ends the search.
                        Exit Do
                    End If
                Loop While True

            ' Totals the Kapod 5 rows of month Lapo per EypalOrom group. Sums row 0 takes
            ' EypalOrom 1, row 1 takes 0 and row 2 takes 2.
            Case 3

                HPol1 = 0
                For I = 0 To 3
                    Sums(I, 0) = 0  'Ημερομσθ
                    Sums(I, 1) = 0  'Πλήρες
                    Sums(I, 2) = 0  'Μερκό
                    Sums(I, 3) = 0  'Σύνολα
                    Sums(I, 4) = 0  'Δώρα
                    Sums(I, 5) = 0  'Επιδόματα
                    Sums(I, 6) = 0  'Απόδοση
                    Sums(I, 7) = 0  'Ειδ.Συσσωρευτής
                Next

                ' When no year is set, both the year and Lapo are taken from Sdate.
                If Letos(0) = 0 Then
                    Letos(0) = Year(Sdate)
                    Lapo = Month(Sdate)
                End If

                Call LoadParam()

                Sql = "Select Kins.Ccode,Ergaz.EypalOrom,Kins.Kmisthos,Kins.Kprosdoro,Kins.Ksposo101,Kins.Ksposo102," &
                      "Kins.Ksposo103,Kins.Ksposo104,Kins.Ksposo105,Kins.Ksposo106,Kins.Ksposo107,Kins.Ksposo108,Kins.Ksposo109," &
                      "Kins.Ksposo110,Kins.Ksposo111,Kins.Ksposo112,Kins.Ksposo113,Kins.Ksposo114,Kins.Ksposo115,Kins.Ksposo116," &
                      "Kins.Ksposo117,Kins.Ksposo118,Kins.Ksposo119,Kins.Ksposo120,Kins.Ksposo121,Kins.Ksposo122,Kins.Ksposo123," &
                      "Kins.Ksposo124,Kins.Ksposo125,Kins.Ksposo126,Kins.Ksposo127,Kins.Ksposo128,Kins.Ksposo129,Kins.Ksposo130," &
                      "Kins.Ksposo201,Kins.KsPoso202,Kins.Ksposo203,Kins.Ksposo204,Kins.Ksposo205,Kins.Ksposo206,Kins.Ksposo207," &
                      "Kins.Ksposo208,Kins.Ksposo209,Kins.Ksposo210,Kins.Ksposo211,Kins.Ksposo212,Kins.Ksposo213,Kins.Ksposo214," &
                      "Kins.Ksposo215,Kins.Ksposo216,Kins.Ksposo217,Kins.Ksposo218,Kins.Ksposo219,Kins.Ksposo220,Kins.Ksposo221," &
                      "Kins.Ksposo222,Kins.Ksposo223,Kins.Ksposo224,Kins.Ksposo225,Kins.Ksposo226,Kins.Ksposo227,Kins.Ksposo228," &
                      "Kins.Ksposo229,Kins.Ksposo230,Kins.Kfmy1,Kins.Kfmy2,Kins.KergazXart,Kins.KergodXart,Kins.KergazOga,Kins.KergodOga" &
                      ",Kins.Kepidaxia1,Kins.Kepidaxia2,Kins.Kepidaxia3,Kins.Kepidaxia4,Kins.Kepidaxia5,Kins.KepidCod,Ergaz.Eepon" &
                      ",Ergaz.Eonoma,Ergaz.EonomPat,Ergaz.Eodos,Ergaz.Earithm,Ergaz.Epolh,Ergaz.Etk,Kins.KepidT" &
                      " From Kins Inner Join Ergaz On (Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode)" &
                      " Where Ergaz.EypalOrom<=2 And Kins.Kapod=5 And Kins.Ketos=" & Letos(0) & " And Kins.Kmonth=" & Lapo & " And Kins.Ccode='" & Trim(Mid(Lrec, RecCnt, 10)) & "'" &
                      " Order By Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth"
                RstRslt1.Open(Sql, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If RstRslt1.RecordCount > 0 Then
                    RstRslt1.MoveFirst()

                    Do
                        ' Only EypalOrom 0 to 2 can arrive because of the query, so every row sets
                        ' HPol1.
                        Select Case RstRslt1.Fields(1).Value
                            Case 0      'Απασχολ
                                HPol1 = 1
                            Case 1      'Πλήρης
                                HPol1 = 0
                            Case 2      'Μερική
                                HPol1 = 2
                        End Select

                        ' Column 0 counts rows rather than adding an amount.
                        Sums(HPol1, 0) += 1
                        ' AddOneApol must run before Dimina row 0 is read, because its columns 1
                        ' to 5 are what get added next.
                        Call AddOneApol()

                        Sums(HPol1, 1) += Dimina(0, 1)    'ΠΛΗΡΗΣ_ΕΒ
                        Sums(HPol1, 2) += Dimina(0, 2)    'ΜΕΡΙΚΗ_ΕΒ
                        Sums(HPol1, 3) += Dimina(0, 3)    'Σύνολα
                        Sums(HPol1, 4) += Dimina(0, 4)    'Δώρα
                        Sums(HPol1, 5) += Dimina(0, 5)    'Επιδόματα

                        RstRslt1.MoveNext()

                    Loop Until RstRslt1.EOF

                End If

                ' The form is shown when any group counted a row, or when Lshow is set.
                If Sums(0, 0) + Sums(1, 0) + Sums(2, 0) <> 0 Or Lshow = True Then
                    Call ShowEntypo()
                End If

            ' Picks the first company slot that yields rows for ShowOneBeb, retrying across slots
            ' like the earlier company branches.
            Case 4

                Oecode = ""
                Oeafm = ""
                ' Oecode, Oeafm and YpalOrom are reset before ShowOneBeb runs.
                YpalOrom = -1

                If Letos(0) = 0 Then Letos(0) = Year(Sdate)

                Call LoadParam()
                RstRslt3.Close()
                ' One serial-number suffix also calls LoadDeyarExcell for the year.
                If Strings.Right(Appl.SerialNo, 5) = "50061" Then
                    Call LoadDeyarExcell(Letos(0))
                End If

                Do

                    ' RstRslt3 is opened fresh on each pass. The no-rows path closes it again
                    ' before moving on.
                    RstRslt3.Open("Select Cepon,Cpateras,Ceidcomp,Codos,Cpolh,Ctk,Cthlef,CafmTayf,Cstrogg,Cdoy,Cmon" &
                                  " From Company Where Ccode='" & Trim(Mid(Lrec, RecCnt, 10)) & "'",
                                  MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)

                    If RstRslt3.RecordCount > 0 Then
                        ' When Lkin is 1, the query reads Kins rows for the month range. Any other
                        ' value lists EypalOrom 3 to 5 employees who have no Kins row for the year
                        ' but an ErgAuto row whose AutDat1 ends in that year.
                        If Lkin = 1 Then
                            Sql = "Select Kins.Ccode,Kins.Ecode,Kins.Kmisthos,Kins.Kaxia01,Kins.Kaxia02,Kins.Kaxia03,Kins.Kaxia04,Kins.Kaxia05,Kins.Kaxia06," &
                                "Kins.Kaxia07,Kins.Kaxia08,Kins.Kaxia09,Kins.Kaxia10,Kins.Kaxia11,Kins.Kaxia12,Kins.Kaxia3,Kins.Kanadrom,Kins.Kprim," &
                                "Kins.Kisol,Kins.Kprosdoro,Kins.Ksposo101,Kins.Ksposo102,Kins.Ksposo103,Kins.Ksposo104,Kins.Ksposo105,Kins.Ksposo106,Kins.Ksposo107," &
                                "Kins.Ksposo108,Kins.Ksposo109,Kins.Ksposo110,Kins.Ksposo111,Kins.Ksposo112,Kins.Ksposo113,Kins.Ksposo114,Kins.Ksposo115,Kins.Ksposo116," &
                                "Kins.Ksposo117,Kins.Ksposo118,Kins.Ksposo119,Kins.Ksposo120,Kins.Ksposo121,Kins.Ksposo122,Kins.Ksposo123,Kins.Ksposo124,Kins.Ksposo125," &
                                "Kins.Ksposo126,Kins.Ksposo127,Kins.Ksposo128,Kins.Ksposo129,Kins.Ksposo130,Kins.Ksposo201,Kins.KsPoso202,Kins.Ksposo203,Kins.Ksposo204," &
                                "Kins.Ksposo205,Kins.Ksposo206,Kins.Ksposo207,Kins.Ksposo208,Kins.Ksposo209,Kins.Ksposo210,Kins.Ksposo211,Kins.Ksposo212,Kins.Ksposo213," &
                                "Kins.Ksposo214,Kins.Ksposo215,Kins.Ksposo216,Kins.Ksposo217,Kins.Ksposo218,Kins.Ksposo219,Kins.Ksposo220,Kins.Ksposo221,Kins.Ksposo222," &
                                "Kins.Ksposo223,Kins.Ksposo224,Kins.Ksposo225,Kins.Ksposo226,Kins.Ksposo227,Kins.Ksposo228,Kins.Ksposo229,Kins.Ksposo230,Kins.Kfmy1,Kins.Kfmy2," &
                                "Kins.KergazXart,Kins.KergazOga,Kins.Kepidaxia1,Kins.Kepidaxia2,Kins.Kepidaxia3,Kins.Kepidaxia4,Kins.Kepidaxia5,Kins.KepidCod,Kins.KergazAx11,Kins.KergazAx12," &
                                "Kins.KergazAx13,Kins.KergazAx14,Kins.KergazAx15,Kins.KergazAx16,Kins.KergazAx17,Kins.KergazAx18,Kins.KergazAx19,Kins.KergazAx110,Kins.KergazAx111," &
                                "Kins.KergazAx112,Kins.KergazAx21,Kins.KergazAx22,Kins.KergazAx23,Kins.KergazAx24,Kins.KergazAx25,Kins.KergazAx26,Kins.KergazAx27,Kins.KergazAx28," &
                                "Kins.KergazAx29,Kins.KergazAx210,Kins.KergazAx211,Kins.KergazAx212,Kins.KtamCod,Kins.Keee,KinsIst.IypalOrom,Kins.Kapod,Kins.Kmonth,Kins.KepidT,Kins.Kmee1,Kins.Kmee2," &
                                "KinsIst.Itsmede,Ergaz.Eafm,Kins.KeisfAll,Kins.KapodEk," &
                                "(Select Ddats From ProsFor Where Kins.Ccode=ProsFor.Ccode And ProsFor.Cetos=" & Letos(0) & " And ProsFor.Ctype=Ergaz.Eypalorom-2) As Dats," &
                                "(Select Darth From ProsFor Where Kins.Ccode=ProsFor.Ccode And ProsFor.Cetos=" & Letos(0) & " And ProsFor.Ctype=Ergaz.EypalOrom-2) As Arth," &
                                "KposDec,KposMon,KanEndEt " &
                                "From (Kins Inner Join KinsIst On (Kins.Kapod = KinsIst.Iapod) And (Kins.Kmonth = KinsIst.Imonth) And (Kins.Ketos = KinsIst.Ietos) And (Kins.Ecode = KinsIst.Ecode) And (Kins.Ccode = KinsIst.Ccode)) Inner Join Ergaz On Ergaz.Ccode=Kins.Ccode And Ergaz.Ecode=Kins.Ecode " &
                                "Where Ergaz.Efmy=1 And Kapod In (0,1,2,3,4,5,6,7,8) And Kins.Ketos=" & Letos(0) & " And Kins.Kmonth>=" & Lapo & " And Kins.Kmonth<=" & Leos & " And Kins.Ccode='" & Trim(Mid(Lrec, RecCnt, 10)) & "'" &
                                IIf(Loikodom = False, " And Ergaz.Eoikodom=0", "")

                            ' LbebTyp 0 adds no filter, 1 keeps IypalOrom 0, 1, 2, 4 and 6, and
                            ' any other value keeps 3 and 5.
                            If LbebTyp <> 0 Then
                                If LbebTyp = 1 Then
                                    Sql = Sql & " And KinsIst.IypalOrom In (0,1,2,4,6)"
                                Else
                                    Sql = Sql & " And KinsIst.IypalOrom In (3,5)"
                                End If
                            End If

                            ' The Lrst slots are compared against the first nine characters of
                            ' Eafm rather than Ecode, using the same trimming steps as the Ecode
                            ' list.
                            If Trim(Lrst) <> "" Then
                                Work = 1
                                Sql = Sql & " And ("
                                Do
                                    Sql = Sql & "Left(Ergaz.Eafm,9)='" & Trim(Mid(Lrst, Work, 10)) & "' Or "
                                    Work += 10
                                Loop While Work < Len(Lrst)
                                Sql = Strings.Left(Sql, Len(Sql) - 5) & "')"
                            End If

                            Sql = Sql & " Order By Ergaz.Eepon,Left(Ergaz.Eafm,9),Kins.Ecode,KinsIst.IypalOrom"

                        Else

                            ' The year test compares the last four characters of AutDat1 with
                            ' Letos(0).
                            Sql = "Select Ecode,Eypalorom From Ergaz Where Efmy=1 And EypalOrom In (3,4,5) And Ccode='" & Trim(Mid(Lrec, RecCnt, 10)) & "' And " &
                                  "Not Exists (Select Ccode From Kins Where Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode And Kins.Ketos=" & Letos(0) & ") " &
                                  "And Exists (Select Ccode From ErgAuto Where ErgAuto.Ccode=Ergaz.Ccode And ErgAuto.Ecode=Ergaz.Ecode And Right(AutDat1,4)=" & Letos(0) & ")"
                            If Trim(Lrst) <> "" Then
                                Work = 1
                                Sql = Sql & " And ("
                                Do
                                    Sql = Sql & "Left(Eafm,9)='" & Trim(Mid(Lrst, Work, 10)) & "' Or "
                                    Work += 10
                                Loop While Work < Len(Lrst)
                                Sql = Strings.Left(Sql, Len(Sql) - 5) & "')"
                            End If

                        End If

                        ' If rows are found, RstRslt1 is left on the first row for ShowOneBeb and
                        ' RstRslt3 stays open.
                        RstRslt1.Open(Sql, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                        If RstRslt1.RecordCount > 0 Then
                            RstRslt1.MoveFirst()
                            Call ShowOneBeb()
                            Exit Do
                        Else
                            ' Both recordsets are closed before the next slot is tried, so
                            ' RstRslt3 can be reopened at the top of the loop.
                            RstRslt1.Close()
                            RstRslt3.Close()
                            If Lshow Then
                                If Direction = 0 Then
                                    If RecCnt + 10 <= Len(Lrec) Then
                                        RecCnt += 10
                                    Else
                                        Exit Do
                                    End If
                                Else
                                    If RecCnt > 1 Then
                                        RecCnt -= 10
                                    Else
                                        Direction = 0
                                    End If
                                End If
                            Else
                                Exit Do
                            End If
                        End If
                    Else
                        Exit Do
                    End If

                Loop While True

            ' Finds the first company slot with Oik rows joined to Project and Ergaz for the month
            ' range, then hands over to ShowEntypo.
            Case 5

                'Αναφορά   Αποδοξών Απο Έργο (Προραμάριo)

                RstRslt3.Close()

                Do

                    RstRslt3.Open("Select Cepon,Codos,Cpolh,Ctk,CafmTayf,CapoKeim,Clogo,ClogoWid,ClogoHei From Company Where Ccode='" & Trim(Mid(Lrec, RecCnt, 10)) & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)

                    If RstRslt3.RecordCount > 0 Then

                        Sql = "Select Ergaz.*,Project.Pper,Oik.Pcode,Oik.Jcode,Oik.Oetos,Oik.Omonth,Oik.Oapod," &
                              "(Select Cline From Codes Where Ccode='01' + Ergaz.Eeidik) As Eidik,(Select Cline From Codes Where Ccode='05' + Left(Ergaz.EcostCod,4)) As Kkost" &
                              " From (Oik Inner Join Ergaz On (Oik.Ccode=Ergaz.Ccode And Oik.Ecode=Ergaz.Ecode)) Inner Join Project On (Oik.Ccode=Project.Ccode And Oik.Pcode=Project.Pcode)" &
                              " Where Oik.Oetos=" & Letos(0) & " And Oik.Omonth>=" & Lapo & " And Oik.Omonth<=" & Leos &
                              " And Oik.Ccode='" & Trim(Mid(Lrec, RecCnt, 10)) & "'"
                        ' Lapod 2 takes every Oapod, Lapod 0 takes Oapod 0, and any other value
                        ' takes 8.
                        If Lapod <> 2 Then
                            Sql = Sql & " And Oik.Oapod=" & IIf(Lapod = 0, "0", "8")
                        End If

                        If Lprokat = True Then
                            ' A row counts when any of its four Oprokat amounts is nonzero and the
                            ' matching character of Oprtpro is '0'.
                            Sql = Sql & " And ((Oik.Oprokat1<>0 And Mid(Oik.Oprtpro,1,1)='0') Or (Oik.Oprokat2<>0 And Mid(Oik.Oprtpro,2,1)='0') Or (Oik.Oprokat3<>0 And Mid(Oik.Oprtpro,3,1)='0') Or (Oik.Oprokat4<>0 And Mid(Oik.Oprtpro,4,1)='0'))"
                        End If

                        ' Here Lrst has no '^' prefix. Characters 1 to 10 and 11 to 20 bound
                        ' Pcode, and 21 to 30 are a Like pattern; the default value adds no range.
                        If Lrst <> Space(10) & New String(Chr(255), 10) & "**********" Then
                            Sql = Sql & " And Oik.Pcode>='" & Mid(Lrst, 1, 10) & "' And Oik.Pcode<='" & Mid(Lrst, 11, 10) & "'"
                        End If

                        If Mid(Lrst, 21, 10) <> "**********" Then
                            Sql = Sql & " And Oik.Pcode Like '" & Mid(Lrst, 21, 10) & "'"
                        End If

                        ' The order follows Pcode, then employee surname, then Oapod.
                        Sql = Sql & " Order By Oik.Pcode,Ergaz.Eepon,Oik.Oapod"

                        RstRslt1.Open(Sql, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)

                        ' On the no-rows path, the slot-stepping below follows the same rules as
                        ' the other company branches.
                        If RstRslt1.RecordCount > 0 Then

                            RstRslt1.MoveFirst()
                            Call ShowEntypo()
                            Exit Do

                        Else
                            RstRslt1.Close()
                            RstRslt3.Close()
                            If Lshow Then
                                If Direction = 0 Then
                                    If RecCnt + 10 <= Len(Lrec) Then
                                        RecCnt += 10
                                    Else
                                        Exit Do
                                    End If
                                Else
                                    If RecCnt > 1 Then
                                        RecCnt -= 10
                                    Else
                                        Direction = 0
                                    End If
                                End If
                            Else
                                Exit Do
                            End If
                        End If
                    Else
                        Exit Do
                    End If

                Loop While True

            ' Lists employees with EypalOrom 2 or less and an ErgDates period covering Sdate,
            ' grouped by Eypo. The first bookmark is stored for paging.
            Case 6

                'Αποδοχές Αποδείξεις Προς Μεταφορική εταιρία

                For I = 0 To 999
                    RecNos(I) = 0
                Next

                ' RecPg starts at -1 so the first page's bookmark lands in RecNos(0).
                RecPg = -1
                AaPros = 0

                ' An employee qualifies when Dpros is on or before Sdate and Dapol is blank or on
                ' or after it. Both are compared as yyyyMMdd text.
                Sql = "Select Ergaz.*,Ypo.Tkepek,Company.Tkepek,(Select Odial From Orario Where Orario.Ocode=Ergaz.Eorario) As Orario," &
                      "(Select Cline From Codes Where Ccode='01' + Ergaz.Eeidik) As Eidik,Company.Tepon,Company.Tafm,Company.Tmemo," &
                      "Company.Iepon,Company.Iafm,Company.Imemo," &
                      "Company.Cepon,Company.CeidComp,Company.CafmTayf,Company.Cdoy,Company.Cthlef," &
                      "Company.Yepon,Company.Yonoma,Company.Ypateras,Company.Yodos,Company.Ypolh,Company.Ytk,Company.Yafm,Company.Ydoy,Company.Ythlef, " &
                      "Company.Lepon,Company.Lodos,Company.Lthlef,Company.Lafm,Company.Lmemo,Company.Ldoy,Company.Lmhtroo,Company.Ladeias, " &
                      "Ypo.Yaddr,Ypo.Ycity,Ypo.Ytk,Ypo.Tepon,Ypo.Tafm,Ypo.Tmemo,Ypo.Iepon,Ypo.Iafm,Ypo.Imemo " &
                      "From (Ergaz Inner Join Company On Ergaz.Ccode=Company.Ccode) Inner Join Ypo On Ergaz.Ccode=Ypo.Ccode And Ergaz.Eypo=Ypo.Ycode " &
                      "Where Ergaz.Eoikodom=0 And Ergaz.EapodType2<>2 And Ergaz.EypalOrom<=2 And Ergaz.Ccode='" & Trim(Mid(Lrec, RecCnt, 10)) & "' And " &
                      "Exists (Select Ccode From ErgDates Where ((Ltrim(Dapol)='' Or Dapol>='" & Format(Sdate, "yyyyMMdd") & "') And Dpros<='" & Format(Sdate, "yyyyMMdd") & "') And ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode) "

                ' Unless Ldik is set, EergTyp 1 employees are left out.
                If Ldik = False Then Sql = Sql & " And EergTyp<>1 "

                If Trim(Lrst) <> "" Then

                    ' A prefix of 'Erg' means Lrst lists 10-character Ecode slots; any other
                    ' 3-character prefix is followed by a single Eypo code.
                    If Strings.Left(Lrst, 3) = "Erg" Then
                        Lrst = Strings.Right(Lrst, Len(Lrst) - 3)
                        Work = 1
                        Sql = Sql & " And ("
                        Do
                            Sql = Sql & "Ergaz.Ecode='" & Trim(Mid(Lrst, Work, 10)) & "' Or "
                            Work += 10
                        Loop While Work < Len(Lrst)
                        Sql = Strings.Left(Sql, Len(Sql) - 5) & "')"
                    Else
                        ' Lrst is shortened in place, so its prefix is gone after this branch
                        ' runs.
                        Lrst = Strings.Right(Lrst, Len(Lrst) - 3)
                        Sql = Sql & " And Ergaz.Eypo='" & Trim(Lrst) & "'"
                    End If


                End If

                Sql = Sql & " Order By Ergaz.Ccode,Ergaz.Eypo,Ergaz.Eepon"

                RstRslt1.Open(Sql, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If RstRslt1.RecordCount > 0 Then

                    RstRslt1.MoveFirst()
                    ' The first row's bookmark is kept in RecNos(0) so the first page can be found
                    ' again.
                    RecPg += 1
                    RecNos(RecPg) = RstRslt1.Bookmark
                    ' The first column of the row is passed to LoadDtComp, together with the year
                    ' of Sdate.
                    Call LoadDtComp(RstRslt1.Fields(0).Value, Year(Sdate))
                    ShowEntypo()

                End If

            ' Lists Kins rows with KposUsed1+KposUsed2 nonzero over a period that may cross two
            ' years. The two bonus kinds are added or excluded as the user chooses.
            Case 7

                RstRslt3.Close()

                LASym(0) = False
                LASym(1) = False

                ' The Easter bonus question is asked only when the range covers April or May. The
                ' default button is No.
                If (Lapo <= 4 And Leos >= 4) Or (Lapo <= 5 And Leos >= 5) Then
                    LASym(0) = MsgBox("Να συμπεριληφθούν οι αποδοχές του Δώρου Πάσχα;", vbInformation + vbDefaultButton2 + vbYesNo, "ΠΡΟΣΟΧΗ") = vbYes
                End If

                ' The Christmas bonus question is asked only when the range covers December or
                ' January.
                If (Lapo <= 12 And Leos >= 12) Or (Lapo <= 1 And Leos >= 1) Then
                    LASym(1) = MsgBox("Να συμπεριληφθούν οι αποδοχές του Δώρου Χριστουγέννων;", vbInformation + vbDefaultButton2 + vbYesNo, "ΠΡΟΣΟΧΗ") = vbYes
                End If

                ' The 1000 per-page slots of RecNos and the S arrays are cleared before the new
                ' listing.
                For I = 0 To 999
                    RecNos(I) = 0
                    Saa(I) = 0
                    Sypo(I) = ""
                    Sdays(I, 0) = 0
                    Sdays(I, 1) = 0
                    Sdays(I, 2) = 0
                    Sapod(I, 0) = 0
                    Sapod(I, 1) = 0
                    Sapod(I, 2) = 0
                    Seisf(I, 0) = 0
                    Seisf(I, 1) = 0
                    Seisf(I, 2) = 0
                    Sepid(I, 0) = 0
                    Sepid(I, 1) = 0
                    Sepid(I, 2) = 0
                    Sdoro(I) = 0
                    Sea(I) = 0
                Next

                RecPg = -1

                RstRslt3.Open("Select Cepon,Ceidcomp From Company Where Ccode='" & Trim(Mid(Lrec, RecCnt, 10)) & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If RstRslt3.RecordCount > 0 Then

                    ' The opening brackets depend on the answers. With Letos(0)=Letos(1), Lapo=3,
                    ' Leos=5 and only Easter answered Yes, the final condition reads (((year and
                    ' month>=3) And (year and month<=5)) Or (year, month 4, Kapod 1)) And Ccode.
                    ' Different years join the two halves with Or instead of And.
                    Sql = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod,Kins.Kypo,Ergaz.EendProg,(Select Yaddr From Ypo Where Ypo.Ccode=Kins.Ccode And Ypo.Ycode=Kins.Kypo) As Yaddr,Ergaz.EstProg,Ergaz.EariMhtr,Ergaz.Eepon,Ergaz.Eonoma,EhmGenDt,(Select Cline From Codes Where Ccode='01' + Ergaz.Eeidik) As Eidik,Ergaz.Eamk," &
                          "(Select Top 1 Dpros From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode Order By Dpros Desc) As Pros " &
                          "From (Kins Inner Join Ergaz On Ergaz.Ccode=Kins.Ccode And Ergaz.Ecode=Kins.Ecode) Inner Join KinsIst On KinsIst.Ccode=Kins.Ccode And KinsIst.Ecode=Kins.Ecode And KinsIst.Ietos=Kins.Ketos And KinsIst.Imonth=Kins.Kmonth And KinsIst.Iapod=Kins.Kapod " &
                          "Where Kapod In (0,1,2,3,4,5,6,7,8) And KposUsed1+KposUsed2<>0 And " & IIf(LASym(0) = True, "(", "") & IIf(LASym(1) = True, "(", "") & "((Kins.Ketos=" & Letos(0) & " And Kins.Kmonth>=" & Lapo & ") " &
                          IIf(Letos(0) = Letos(1), "And", "Or") & " (Kins.Ketos=" & Letos(1) & " And Kins.Kmonth<=" & Leos & ")"

                    ' Without the Easter rows, and with April or May in range, Kapod 1 is excluded
                    ' instead. Either way exactly one bracket opened above is closed.
                    If LASym(0) = True Then
                        Sql = Sql & ") Or (Kins.Ketos=" & Letos(0) & " And Kins.Kmonth=4 And Kins.Kapod=1)"
                    Else
                        If (Lapo <= 4 And Leos >= 4) Or (Lapo <= 5 And Leos >= 5) Then
                            Sql = Sql & ") And (Kins.Kapod<>1"
                        End If
                    End If

                    ' Christmas rows from December of the previous year are added only when Lapo
                    ' is 1. Otherwise the extra bracket is just closed.
                    If LASym(1) = True Then
                        If Lapo = 1 Then
                            Sql = Sql & ") Or (Kins.Ketos=" & Letos(0) - 1 & " And Kins.Kmonth=12 And Kins.Kapod=2)"
                        Else
                            Sql = Sql & ")"
                        End If
                    Else
                        ' When the answer is No, Kapod 2 is excluded only if the range covers
                        ' December.
                        If (Lapo <= 12 And Leos >= 12) Then
                            Sql = Sql & ") And (Kins.Kapod<>2"
                        End If
                    End If


                    ' This closes the last open bracket before the company filter.
                    Sql = Sql & ") And Kins.Ccode='" & Trim(Mid(Lrec, RecCnt, 10)) & "'"

                    If Trim(Lrst) <> "" Then
                        Work = 1
                        Sql = Sql & " And ("
                        Do
                            Sql = Sql & "Kins.Ecode='" & Trim(Mid(Lrst, Work, 10)) & "' Or "
                            Work += 10
                        Loop While Work < Len(Lrst)
                        Sql = Strings.Left(Sql, Len(Sql) - 5) & "')"
                    End If
                    ' LprtGen puts Kypo first in the sort order.
                    If LprtGen = True Then
                        Sql = Sql & " Order By Kins.Kypo,Ergaz.EstProg,Ergaz.Eepon,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod"
                    Else
                        Sql = Sql & " Order By Ergaz.EstProg,Ergaz.Eepon,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod"
                    End If

                    RstRslt1.Open(Sql, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                    If RstRslt1.RecordCount > 0 Then
                        RstRslt1.MoveFirst()
                        ' RecPg becomes 0 and keeps the first row's bookmark for paging.
                        RecPg += 1
                        RecNos(RecPg) = RstRslt1.Bookmark
                        Call ShowEntypo()
                    End If

                End If

            ' Reads KinsYper day rows for month Lapo from LaDay to LeDay, for the Kypo given by
            ' Lypo.
            Case 8

                For I = 0 To 999
                    RecNos(I) = 0
                Next
                RecPg = -1

                ' Here Lypo is used trimmed as a single Kypo code, and the company always comes
                ' from the first 10 characters of Lrec, not from RecCnt.
                Sql = "Select KinsYper.*,Ergaz.Eepon,Ergaz.Eonoma,(Select Cline From Codes Where Ccode='01' + Ergaz.Eeidik) As Eidik,Iores" &
                      " From ((KinsYper Inner Join KinsIst On KinsYper.Ccode=KinsIst.Ccode And KinsYper.Ecode=KinsIst.Ecode And KinsYper.Yetos=KinsIst.Ietos And KinsYper.Ymonth=KinsIst.Imonth)" &
                      " Inner Join Kins On KinsYper.Ccode=Kins.Ccode And KinsYper.Ecode=Kins.Ecode And KinsYper.Yetos=Kins.Ketos And KinsYper.Ymonth=Kins.Kmonth)" &
                      " Inner Join Ergaz On Kinsyper.Ccode=ergaz.Ccode and KinsYper.Ecode=Ergaz.Ecode" &
                      " Where KinsIst.Iapod=0 And Kins.Kapod=0 And Kins.Kypo='" & Trim(Lypo) & "'" &
                              " And KinsYper.Ccode='" & Trim(Mid(Lrec, 1, 10)) & "' And Yetos=" & Letos(0) & " And Ymonth=" & Lapo & " And Yday>=" & LaDay & " And Yday<=" & LeDay

                ' This uses the same '^' range form and slot-list form of Lrst as the company
                ' listing branch. Kins.Ecode and KinsYper.Ecode are equal through the join.
                If Strings.Left(Lrst, 1) = "^" Then
                    If Mid(Lrst, 2, Len(Lrst) - 1) <> Space(10) & New String(Chr(255), 10) & "**********" Then
                        Sql = Sql & " And Kins.Ecode>='" & Mid(Lrst, 2, 10) & "' And Kins.Ecode<='" & Mid(Lrst, 12, 10) & "'"
                    End If
                    If Mid(Lrst, 22, 10) <> "**********" Then
                        Sql = Sql & " And Kins.Ecode Like '" & Mid(Lrst, 22, 10) & "'"
                    End If
                Else
                    If Trim(Lrst) <> "" Then
                        Work = 1
                        Sql = Sql & " And ("
                        Do
                            Sql = Sql & "KinsYper.Ecode='" & Trim(Mid(Lrst, Work, 10)) & "' Or "
                            Work += 10
                        Loop While Work < Len(Lrst)
                        Sql = Strings.Left(Sql, Len(Sql) - 5) & "')"
                    End If
                End If

                Sql = Sql & " Order By KinsYper.Ecode,Yday"

                RstRslt1.Open(Sql, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If RstRslt1.RecordCount > 0 Then
                    RstRslt1.MoveFirst()
                    RecPg += 1
                    RecNos(RecPg) = RstRslt1.Bookmark

                    Call ShowEntypo()

                End If

            ' Reads Kins rows with Kapod 0 or 6 and a nonzero KepidAx for the company over the
            ' period. The per-page arrays are cleared first.
            Case 9

                'ΑΣΦΑΛΙΣΤΙΚΕΣ ΕΙΣΦΟΡΕΣ
                RstRslt3.Close()

                For I = 0 To 999
                    RecNos(I) = 0
                    Saa(I) = 0
                    Sdays(I, 0) = 0
                    Sdays(I, 1) = 0
                    Sdays(I, 2) = 0
                    Sapod(I, 0) = 0
                    Sepid(I, 0) = 0
                    Sgenos(I, 0) = 0
                    Sgenos(I, 1) = 0
                    Sgenos(I, 2) = 0
                    Sgenos(I, 3) = 0
                Next

                RecPg = -1

                RstRslt3.Open("Select Cepon,Ceidcomp From Company Where Ccode='" & Trim(Mid(Lrec, RecCnt, 10)) & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If RstRslt3.RecordCount > 0 Then

                    ' A period within one year uses a plain month range. A period across two years
                    ' takes months from Lapo in Letos(0) or up to Leos in Letos(1).
                    If Letos(0) = Letos(1) Then

                        ' Pros is the latest Dpros whose first six characters are at or before
                        ' Letos(0) joined with the two-digit Lapo. For example, 2016 and 3 give
                        ' 201603.
                        Sql = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod," &
                              "(Select Top 1 Dpros From ErgDates Where ErgDates.Ccode=Kins.Ccode And ErgDates.Ecode=Kins.Ecode And Left(Dpros,6)<=" & Letos(0) & IIf(Lapo <= 9, "0" & Lapo, Lapo) & " Order By Dpros Desc) As Pros," &
                              "Ergaz.Eepon,Ergaz.Eonoma,Ergaz.EepidAxia,Ergaz.EhmGenDt,Ergaz.Eamk,Ergaz.EariMhtr,(Select Cline From Codes Where Ccode='01' + Ergaz.Eeidik) As Eidik " &
                              "From Kins Inner Join Ergaz On Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode " &
                              "Where Kins.Ccode='" & Trim(Mid(Lrec, RecCnt, 10)) & "' And Kins.Kapod In (0,6) And Kins.KepidAx<>0 And " &
                              " Ergaz.Eoikodom=0 And Kins.Ketos=" & Letos(0) & " And Kins.Kmonth>=" & Lapo & " And Kins.Kmonth<=" & Leos

                    Else

                        Sql = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod," &
                              "(Select Top 1 Dpros From ErgDates Where ErgDates.Ccode=Kins.Ccode And ErgDates.Ecode=Kins.Ecode And Left(Dpros,6)<=" & Letos(0) & IIf(Lapo <= 9, "0" & Lapo, Lapo) & " Order By Dpros Desc) As Pros," &
                              "Ergaz.Eepon,Ergaz.Eonoma,Ergaz.EepidAxia,Ergaz.EhmGenDt,Ergaz.Eamk,Ergaz.EariMhtr,(Select Cline From Codes Where Ccode='01' + Ergaz.Eeidik) As Eidik " &
                              "From Kins Inner Join Ergaz On Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode " &
                              "Where Kins.Ccode='" & Trim(Mid(Lrec, RecCnt, 10)) & "' And Kins.Kapod In (0,6) And Kins.KepidAx<>0 And " &
                              " Ergaz.Eoikodom=0 And ((Kins.Ketos=" & Letos(0) & " And Kins.Kmonth>=" & Lapo & ") Or (Kins.Ketos=" & Letos(1) & " And Kins.Kmonth<=" & Leos & "))"

                    End If
                    ' The first four characters of Lrst, when not blank, select a Kepid code.
                    If Trim(Strings.Left(Lrst, 4)) <> "" Then
                        Sql = Sql & " And Kins.Kepid='" & Trim(Strings.Left(Lrst, 4)) & "'"
                    End If
                    ' Text after the fifth character of Lrst is added as an SQL condition exactly
                    ' as written, so it must be valid for the connected database.
                    If Len(Lrst) > 5 Then
                        If Trim(Strings.Right(Lrst, Len(Lrst) - 5)) <> "" Then
                            Sql = Sql & " And " & Trim(Strings.Right(Lrst, Len(Lrst) - 5))
                        End If

                    End If

                    Sql = Sql & " Order By Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod"

                    RstRslt1.Open(Sql, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                    If RstRslt1.RecordCount > 0 Then
                        RstRslt1.MoveFirst()
                        RecPg += 1
                        RecNos(RecPg) = RstRslt1.Bookmark
                        Call ShowEntypo()
                    End If

                End If

            ' Here Lrec is a single company code and Lrst a list of 10-character Ecode slots. The
            ' loop starts at the slot at RecCnt and stops at the first employee found.
            Case 10, 12, 13, 14, 20, 22, 23, 24

                Do
                    ' AccSql 0 builds the query with Mid and AccSql 1 with SubString, the two
                    ' dialects' substring functions. The rest of the text is the same.
                    Select Case Appl.AccSql
                        Case 0
                            Sql = "Select Ergaz.*,Ocode,(Select Top 1 SymvDat From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode Order By Dpros Desc) As Symbd,EidCode," &
                                  "(Select Top 1 Dproyp From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode Order By Dpros Desc) As Proid,Odial,OaedCode," &
                                  "(Select ProgPer From ProgOAED Where ProgCode=ErgRest.ProgCode) As Pper,(Select OaedPer From YpOaed Where OaedCode=ErgRest.OaedCode) As Oper," &
                                  "(Select LanPer From Lang Where LanCode=ErgRest.Xen1)As Lan1,(Select LanPer From Lang Where LanCode=ErgRest.Xen2) As Lan2," &
                                  "Eflags,EekdArxi,EekdDat,ElhxhDat,EadDiamNumEgr,EadDiamDatEgr,EadVisaNum,EadVisaApo,EadVisaEos,EanergNum,Efax,Eemail,EantKat,EantKatApo,EantKatEos,EantKatHour,EantKatEtos,Eallo,EadDiamNum,EadDiamDat,Especial," &
                                  "(Select NatPer From Nationals Where NatCode=ErgRest.Yphk) As Yphk, (Select EidPer From EidYEKA Where EidCode=ErgRest.EidCode) As Eidik," &
                                  "(Select Top 1 Sper From Symb Where Symb.Scode=Ergaz.Escode And Symb.Spin=Ergaz.Espin) As Symb,Oores," &
                                  "(Select Top 1 Dpros From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode Order By Dpros Desc) As Pros," &
                                  "(Select Top 1 Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode Order By Dapol Desc) As Apol2," &
                                  "(Select Cline From Codes Where Ccode='01'+Ergaz.Eeidik) As Eid,(Select Tper From Tam Where Tam.Tcode=Left(Ergaz.EtamCod,4)) As Tam1," &
                                  "(Select Tper From Tam Where Tam.Tcode=Mid(Ergaz.EtamCod,5,4)) As Tam2 " &
                                  "From (Ergaz Left Outer Join ErgRest On Ergaz.Ccode=ErgRest.Ccode And Ergaz.Ecode=ErgRest.Ecode) Left Outer Join Orario On Ergaz.Eorario=Orario.Ocode " &
                                  "Where Ergaz.Ccode='" & Trim(Lrec) & "' And Ergaz.Ecode='" & Trim(Mid(Lrst, RecCnt, 10)) & "'"
                        Case 1
                            Sql = "Select Ergaz.*,Ocode,(Select Top 1 SymvDat From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode Order By Dpros Desc) As Symbd,EidCode," &
                                  "(Select Top 1 Dproyp From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode Order By Dpros Desc) As Proid,Odial,OaedCode," &
                                  "(Select ProgPer From ProgOAED Where ProgCode=ErgRest.ProgCode) As Pper,(Select OaedPer From YpOaed Where OaedCode=ErgRest.OaedCode) As Oper," &
                                  "(Select LanPer From Lang Where LanCode=ErgRest.Xen1)As Lan1,(Select LanPer From Lang Where LanCode=ErgRest.Xen2) As Lan2," &
                                  "Eflags,EekdArxi,EekdDat,ElhxhDat,EadDiamNumEgr,EadDiamDatEgr,EadVisaNum,EadVisaApo,EadVisaEos,EanergNum,Efax,Eemail,EantKat,EantKatApo,EantKatEos,EantKatHour,EantKatEtos,Eallo,EadDiamNum,EadDiamDat,Especial," &
                                  "(Select NatPer From Nationals Where NatCode=ErgRest.Yphk) As Yphk,(Select EidPer From EidYEKA Where EidCode=ErgRest.EidCode) As Eidik," &
                                  "(Select Top 1 Sper From Symb Where Symb.Scode=Ergaz.Escode And Symb.Spin=Ergaz.Espin) As Symb,Oores," &
                                  "(Select Top 1 Dpros From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode Order By Dpros Desc) As Pros," &
                                  "(Select Top 1 Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode Order By Dapol Desc) As Apol2," &
                                  "(Select Cline From Codes Where Ccode='01'+Ergaz.Eeidik) As Eidik,(Select Tper From Tam Where Tam.Tcode=Left(Ergaz.EtamCod,4)) As Tam1," &
                                  "(Select Tper From Tam Where Tam.Tcode=SubString(Ergaz.EtamCod,5,4)) As Tam2 " &
                                  "From (Ergaz Left Outer Join ErgRest On Ergaz.Ccode=ErgRest.Ccode And Ergaz.Ecode=ErgRest.Ecode) Left Outer Join Orario On Ergaz.Eorario=Orario.Ocode " &
                                  "Where Ergaz.Ccode='" & Trim(Lrec) & "' And Ergaz.Ecode='" & Trim(Mid(Lrst, RecCnt, 10)) & "'"
                    End Select

                    RstRslt1.Open(Sql, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                    If RstRslt1.RecordCount > 0 Then
                        ' Pages is reset only when a row is found, right before ShowEntypo.
                        Pages = 0
                        Call ShowEntypo()
                        Exit Do
                    End If
                    ' An Ecode with no row is skipped by moving RecCnt to the next slot. The loop
                    ' ends once RecCnt passes the end of Lrst.
                    RstRslt1.Close()
                    RecCnt += 10
                    If RecCnt > Len(Lrst) Then Exit Do
                Loop While True

            ' This is a per-employee lookup over the Lrst slots. When a day range is given in
            ' Ldates(2) and Ldates(3), the employee must also have a KinsHmer row for
            ' Letos(0)/Lapo.
            Case 11, 21

                Do
                    Sql = "Select Ergaz.*,Ocode,ErgRest.EtopErg,Odial,OdialOres,Ypo.Yaddr,Ypo.Ycity,Ypo.Ytk," &
                          "(Select Top 1 Sper From Symb Where Symb.Scode=Ergaz.Escode And Symb.Spin=Ergaz.Espin) As Symb,Oores," &
                          "(Select Top 1 Dpros From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode Order By Dpros Desc) As Pros," &
                          "(Select Top 1 Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode Order By Dapol Desc) As Apol," &
                          "(Select Cline From Codes Where Ccode='01' + Ergaz.Eeidik) As Eidik " &
                          "From (((Ergaz Inner Join Ypo On Ypo.Ccode=Ergaz.Ccode And Ypo.Ycode=Ergaz.Eypo) Inner Join Orario On Ergaz.Eorario=Orario.Ocode) " &
                          "Left Outer Join ErgRest On Ergaz.Ccode=ErgRest.Ccode And Ergaz.Ecode=ErgRest.Ecode) "
                    ' The KinsHmer join is added only when at least one of the two dates is filled
                    ' in.
                    If Trim(Ldates(2)) & Trim(Ldates(3)) <> "" Then
                        Sql = Sql & "Inner Join KinsHmer On KinsHmer.Ccode=Ergaz.Ccode And KinsHmer.Ecode=Ergaz.Ecode "
                    End If
                    Sql = Sql & "Where Ergaz.Ccode='" & Trim(Lrec) & "' And Ergaz.Ecode='" & Trim(Mid(Lrst, RecCnt, 10)) & "'"
                    If Trim(Ldates(2)) & Trim(Ldates(3)) <> "" Then
                        Sql = Sql & " And Xetos=" & Letos(0) & " And Xmonth=" & Lapo
                    End If
                    ' The first two characters of each date are used as day numbers, and Xhmer
                    ' must hold a '1' between them. For example, days 5 and 12 check
                    ' Mid(Xhmer,5,8). Instr is used for AccSql 0 and Charindex otherwise.
                    If Trim(Ldates(2)) & Trim(Ldates(3)) <> "" Then
                        If Appl.AccSql = 0 Then
                            Sql = Sql & " And Instr(1,Mid(Xhmer," & Val(Strings.Left(Ldates(2), 2)) & "," & Val(Strings.Left(Ldates(3), 2)) - Val(Strings.Left(Ldates(2), 2)) + 1 & "),'1')<>0"
                        Else
                            Sql = Sql & " And Charindex('1',Substring(Xhmer," & Val(Strings.Left(Ldates(2), 2)) & "," & Val(Strings.Left(Ldates(3), 2)) - Val(Strings.Left(Ldates(2), 2)) + 1 & "))<>0"
                        End If
                    End If

                    RstRslt1.Open(Sql, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                    If RstRslt1.RecordCount > 0 Then
                        Call ShowEntypo()
                        Exit Do
                    End If
                    RstRslt1.Close()
                    RecCnt += 10
                    If RecCnt > Len(Lrst) Then Exit Do
                Loop While True

            ' This is the same per-slot lookup and day filter as the branch above, but without the
            ' Symb column.
            Case 18, 28

                Do
                    Sql = "Select Ergaz.*,Ocode,ErgRest.EtopErg,Odial,OdiaLOres,Ypo.Yaddr,Ypo.Ycity,Ypo.Ytk,Oores," &
                          "(Select Top 1 Dpros From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode Order By Dpros Desc) As Pros," &
                          "(Select Top 1 Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode Order By Dapol Desc) As Apol," &
                          "(Select Cline From Codes Where Ccode='01' + Ergaz.Eeidik) As Eidik " &
                          "From (((Ergaz Inner Join Ypo On Ypo.Ccode=Ergaz.Ccode And Ypo.Ycode=Ergaz.Eypo) Inner Join Orario On Ergaz.Eorario=Orario.Ocode) " &
                          "Left Outer Join ErgRest On Ergaz.Ccode=ErgRest.Ccode And Ergaz.Ecode=ErgRest.Ecode) "
                    If Trim(Ldates(2)) & Trim(Ldates(3)) <> "" Then
                        Sql = Sql & "Inner Join KinsHmer On KinsHmer.Ccode=Ergaz.Ccode And KinsHmer.Ecode=Ergaz.Ecode "
                    End If
                    Sql = Sql & "Where Ergaz.Ccode='" & Trim(Lrec) & "' And Ergaz.Ecode='" & Trim(Mid(Lrst, RecCnt, 10)) & "'"
                    If Trim(Ldates(2)) & Trim(Ldates(3)) <> "" Then
                        Sql = Sql & " And Xetos=" & Letos(0) & " And Xmonth=" & Lapo
                    End If
                    If Trim(Ldates(2)) & Trim(Ldates(3)) <> "" Then
                        If Appl.AccSql = 0 Then
                            Sql = Sql & " And Instr(1,Mid(Xhmer," & Val(Strings.Left(Ldates(2), 2)) & "," & Val(Strings.Left(Ldates(3), 2)) - Val(Strings.Left(Ldates(2), 2)) + 1 & "),'1')<>0"
                        Else
                            Sql = Sql & " And Charindex('1',Substring(Xhmer," & Val(Strings.Left(Ldates(2), 2)) & "," & Val(Strings.Left(Ldates(3), 2)) - Val(Strings.Left(Ldates(2), 2)) + 1 & "))<>0"
                        End If
                    End If

                    RstRslt1.Open(Sql, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                    If RstRslt1.RecordCount > 0 Then
                        Call ShowEntypo()
                        Exit Do
                    End If
                    RstRslt1.Close()
                    RecCnt += 10
                    If RecCnt > Len(Lrst) Then Exit Do
                Loop While True

            ' Lrst is used as one Ecode, and Company fields are joined onto the employee row.
            Case 19

                Sql = "Select Eepon,Eonoma,EeponPat,EeponMht,EonomPat,EonomMht,EhmGenDt,Egenos,Etaft,Eafm,Edoy,Eamk,EtoposGen,Eodos,Earithm,Epolh,Etk,Ethl1,Ethl2,EtrapYpo,EtrapLog," &
                      "Camt,Cepon,Codos,Cpolh,Ctk,(Select NatPer From Nationals Where NatCode=ErgRest.Yphk) As Yphk,(Select Cline From Codes Where Ccode='09' + Etrap) As Trap " &
                      "From (Ergaz Inner Join Company On Ergaz.Ccode=Company.Ccode) Left Outer Join ErgRest On ErgRest.Ccode=Ergaz.Ccode And ErgRest.Ecode=Ergaz.Ecode " &
                      "Where Ergaz.Ccode='" & Trim(Lrec) & "' And Ergaz.Ecode='" & Trim(Lrst) & "'"
                RstRslt1.Open(Sql, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If RstRslt1.RecordCount > 0 Then
                    Call ShowEntypo()
                End If

            ' This opens only the Company row for Lrec.
            Case 30

                Sql = "Select Cepon,Cpateras,CafmTayf,Camt,CeidComp,Codos,Cpolh,Ctk,Cthlef From Company Where Ccode='" & Trim(Lrec) & "'"
                RstRslt1.Open(Sql, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If RstRslt1.RecordCount > 0 Then
                    Call ShowEntypo()
                End If

            ' RecNos is cleared but RecPg is left as it was. The Company row also carries the Ika
            ' description for CypokIka.
            Case 31, 42

                For I = 0 To 999
                    RecNos(I) = 0
                Next
                Sql = "Select Cepon,Cpateras,Cdoy,CafmTayf,Codos,Cpolh,Ctk,Cthlef,CypokIka,Yepon,Yonoma,Ypateras,Yodos,Ypolh,Ytk,Ythlef,Ytayf,Ydoy,Yafm,CkadEfor,Camt," &
                      "(Select Iper From Ika Where Icode=CypokIka) As Ika From Company Where Ccode='" & Trim(Lrec) & "'"
                RstRslt1.Open(Sql, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If RstRslt1.RecordCount > 0 Then
                    Call ShowEntypo()
                End If

            ' Only employees with a Quanetia row for the same year and month are read, across the
            ' month range.
            Case 32

                Sql = "Select Ergaz.*,Company.Cedra,Company.Cepon,Company.Codos,Company.Cpolh,Company.Ctk,Company.Cthlef,Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod," &
                      "(Select Cline From Codes Where Ccode='01' + Ergaz.Eeidik) As Eidik,(Select Cline From Codes Where Ccode='05' + Left(Ergaz.EcostCod,4)) As Kkost " &
                      "From (Kins Inner Join Ergaz On (Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode)) Inner Join Company On Company.Ccode=Kins.Ccode " &
                      "Where Ergaz.Eoikodom=0 And Kins.Ketos=" & Letos(0) & " And Kins.Kmonth>=" & Lapo & " And Kins.Kmonth<=" & Leos &
                      " And Kins.Ccode='" & Trim(Mid(Lrec, RecCnt, 10)) & "' And  Kins.Ecode In (Select Ecode From Quanetia Where Quanetia.Ccode=Kins.Ccode And Quanetia.Ecode=Kins.Ecode And Quanetia.Dyear=Kins.Ketos And Quanetia.Dmon=Kins.Kmonth)"
                ' A nonzero Lapod selects that Kapod. Lapod 0 takes Kapod 0 rows, and Kapod 6 rows
                ' only for employees with no Kapod 0 row in month Lapo.
                If Lapod <> 0 Then
                    Sql = Sql & " And Kins.Kapod=" & Lapod
                Else
                    Sql = Sql & " And ((Kins.Kapod=0) Or ((Kins.Kapod=6) And (Not Exists (Select * From Kins Where Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode And Kins.Ketos=" & Letos(0) & " And Kins.Kmonth=" & Lapo & " And Kapod=0))))"
                End If
                Sql = Sql & " Order By Ergaz.Eepon,Kins.Kapod"
                RstRslt1.Open(Sql, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If RstRslt1.RecordCount > 0 Then
                    RstRslt1.MoveFirst()
                    Call ShowEntypo()
                End If

            Case 33, 34

                For I = 0 To 999
                    RecNos(I) = 0
                Next
                RecPg = -1
                ' Lsel 33 lists employees with Eplhres or Efull other than 1, along with their
                ' latest Dpros. Lsel 34 lists all employees with their latest non-blank Dapol.
                If Lsel = 33 Then
                    Sql = "Select Eepon,Eonoma,(Select Top 1 Dpros From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode Order By Dpros Desc) As Pros " &
                          "From Ergaz Where Ergaz.Ccode='" & Trim(Lrec) & "' And (Eplhres<>1 Or Efull<>1) And Eypalorom<=2"
                Else
                    Sql = "Select Eepon,Eonoma,(Select Top 1 Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And Rtrim(Dapol)<>'' Order By Dapol Desc) As Apol " &
                          "From Ergaz Where Ergaz.Ccode='" & Trim(Lrec) & "' And Eypalorom<=2"
                End If
                ' Lypo has the same 4+4+4 layout as before, but here it filters Ergaz.Eypo.
                If Lypo <> Space(4) & New String(Chr(255), 4) & "****" Then
                    Sql = Sql & " And Ergaz.Eypo>='" & Mid(Lypo, 1, 4) & "' And Ergaz.Eypo<='" & Mid(Lypo, 5, 4) & "'"
                End If
                If Mid(Lypo, 9, 4) <> "****" Then
                    Sql = Sql & " And Ergaz.Eypo Like '" & Mid(Lypo, 9, 4) & "'"
                End If
                Sql = Sql & " Order By Eepon"
                RstRslt1.Open(Sql, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If RstRslt1.RecordCount > 0 Then
                    Call ShowEntypo()
                End If

            ' Totals the Kins rows of EypalOrom 4 and 5 for one company into Sums row 0, then
            ' shows the form or moves to another company.
            Case 35

                Sums(0, 0) = 0
                Sums(0, 1) = 0
                Sums(0, 2) = 0
                ' This query has no Kfmy or KergazAx columns, so positions differ from the monthly
                ' branch. 80/81 are KergazXart/KergodXart, 82/83 are KergazOga/KergodOga, 84 to 88
                ' are Kepidaxia1 to 5, 89 is KepidCod and 90 is KepidT.
                Sql = "Select Kins.Ccode,Ergaz.EypalOrom,Kins.Kmisthos,Kins.Kaxia01,Kins.Kaxia02,Kins.Kaxia03,Kins.Kaxia04,Kins.Kaxia05,Kins.Kaxia06," &
                      "Kins.Kaxia07,Kins.Kaxia08,Kins.Kaxia09,Kins.Kaxia10,Kins.Kaxia11,Kins.Kaxia12,Kins.Kaxia3,Kins.Kanadrom,Kins.Kprim," &
                      "Kins.Kisol,Kins.Kprosdoro,Kins.Ksposo101,Kins.Ksposo102,Kins.Ksposo103,Kins.Ksposo104,Kins.Ksposo105,Kins.Ksposo106,Kins.Ksposo107," &
                      "Kins.Ksposo108,Kins.Ksposo109,Kins.Ksposo110,Kins.Ksposo111,Kins.Ksposo112,Kins.Ksposo113,Kins.Ksposo114,Kins.Ksposo115,Kins.Ksposo116," &
                      "Kins.Ksposo117,Kins.Ksposo118,Kins.Ksposo119,Kins.Ksposo120,Kins.Ksposo121,Kins.Ksposo122,Kins.Ksposo123,Kins.Ksposo124,Kins.Ksposo125," &
                      "Kins.Ksposo126,Kins.Ksposo127,Kins.Ksposo128,Kins.Ksposo129,Kins.Ksposo130,Kins.Ksposo201,Kins.KsPoso202,Kins.Ksposo203,Kins.Ksposo204," &
                      "Kins.Ksposo205,Kins.Ksposo206,Kins.Ksposo207,Kins.Ksposo208,Kins.Ksposo209,Kins.Ksposo210,Kins.Ksposo211,Kins.Ksposo212,Kins.Ksposo213," &
                      "Kins.Ksposo214,Kins.Ksposo215,Kins.Ksposo216,Kins.Ksposo217,Kins.Ksposo218,Kins.Ksposo219,Kins.Ksposo220,Kins.Ksposo221,Kins.Ksposo222," &
                      "Kins.Ksposo223,Kins.Ksposo224,Kins.Ksposo225,Kins.Ksposo226,Kins.Ksposo227,Kins.Ksposo228,Kins.Ksposo229,Kins.Ksposo230," &
                      "Kins.KergazXart,Kins.KergodXart,Kins.KergazOga,Kins.KergodOga,Kins.Kepidaxia1,Kins.Kepidaxia2,Kins.Kepidaxia3,Kins.Kepidaxia4,Kins.Kepidaxia5," &
                      "Kins.KepidCod,Kins.KepidT From Kins Inner Join Ergaz On (Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode) " &
                      "Where Kins.Ketos=" & Letos(0) & " And Kins.Kmonth>=" & IIf(Lapo = 0, Leos, Lapo) & " And Kins.Kmonth<=" & Leos &
                      " And EypalOrom In (4,5) And Kins.Ccode='" & Trim(Mid(Lrec, RecCnt, 10)) & "' Order By Kins.Ccode,Kins.Ketos,Kins.Kmonth"
                RstRslt1.Open(Sql, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If RstRslt1.RecordCount > 0 Then
                    RstRslt1.MoveFirst()
                    Do
                        ' Work starts at KepidT, position 90 here.
                        Work = RstRslt1.Fields(90).Value

                        For I = 2 To 79

                            Work += RstRslt1.Fields(I).Value

                            If I <= 6 Then
                                ' This is the same five-slot Epi lookup, reading codes from
                                ' position 89 and amounts from I+82, that is 84 to 88.
                                If Trim(Mid(RstRslt1.Fields(89).Value, (I - 2) * 4 + 1, 4)) <> "" Then
                                    RstRslt2.Open("Select EpFmy From Epi Where Epcode='" & Mid(RstRslt1.Fields(89).Value, (I - 2) * 4 + 1, 4) & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                                    If RstRslt2.RecordCount > 0 Then
                                        If RstRslt2.Fields(0).Value = 1 Then
                                            Work += RstRslt1.Fields(I + 82).Value
                                        End If
                                    End If
                                    RstRslt2.Close()
                                End If
                            End If

                        Next

                        ' Column 1 takes the Xart pair and column 2 the Oga pair.
                        Sums(0, 0) += Work
                        Sums(0, 1) += RstRslt1.Fields(80).Value + RstRslt1.Fields(81).Value
                        Sums(0, 2) += RstRslt1.Fields(82).Value + RstRslt1.Fields(83).Value

                        RstRslt1.MoveNext()

                    Loop Until RstRslt1.EOF
                End If

                ' A company with no rows is always skipped, even when Lshow or Lpdf is set.
                If (Sums(0, 1) + Sums(0, 2) <> 0 Or Lshow Or Lpdf) And RstRslt1.RecordCount > 0 Then
                    Call ShowEntypo()
                Else
                    RstRslt1.Close()
                    If Direction = 0 Then
                        Call NextRec()
                    Else
                        Call PrevRec()
                    End If
                End If

            ' Builds the same bonus prompts and bracketed period condition as the KposUsed
            ' listing. Here rows are picked by Kapod 8 or less and Kepid '9999' instead.
            Case 36

                RstRslt3.Close()

                LASym(0) = False
                LASym(1) = False

                If (Lapo <= 4 And Leos >= 4) Or (Lapo <= 5 And Leos >= 5) Then
                    LASym(0) = MsgBox("Να συμπεριληφθούν οι αποδοχές του Δώρου Πάσχα;", vbInformation + vbDefaultButton2 + vbYesNo, "ΠΡΟΣΟΧΗ") = vbYes
                End If

                If (Lapo <= 12 And Leos >= 12) Or (Lapo <= 1 And Leos >= 1) Then
                    LASym(1) = MsgBox("Να συμπεριληφθούν οι αποδοχές του Δώρου Χριστουγέννων;", vbInformation + vbDefaultButton2 + vbYesNo, "ΠΡΟΣΟΧΗ") = vbYes
                End If

                For I = 0 To 999
                    RecNos(I) = 0
                    Saa(I) = 0
                    Sypo(I) = ""
                    Sdays(I, 0) = 0
                    Sdays(I, 1) = 0
                    Sdays(I, 2) = 0
                    Sapod(I, 0) = 0
                    Sapod(I, 1) = 0
                    Sapod(I, 2) = 0
                    Seisf(I, 0) = 0
                    Seisf(I, 1) = 0
                    Seisf(I, 2) = 0
                    Sepid(I, 0) = 0
                    Sepid(I, 1) = 0
                    Sepid(I, 2) = 0
                    Sdoro(I) = 0
                    Sea(I) = 0
                Next

                RecPg = -1

                RstRslt3.Open("Select Cepon,Ceidcomp From Company Where Ccode='" & Trim(Mid(Lrec, RecCnt, 10)) & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If RstRslt3.RecordCount > 0 Then

                    ' The brackets opened here are closed by the steps below in the same way as in
                    ' the KposUsed listing.
                    Sql = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod,Kins.Kypo,(Select Yaddr From Ypo Where Ypo.Ccode=Kins.Ccode And Ypo.Ycode=Kins.Kypo) As Yaddr,Ergaz.EariMhtr,Ergaz.Eepon,Ergaz.Eonoma,EhmGenDt,(Select Cline From Codes Where Ccode='01' + Ergaz.Eeidik) As Eidik,Ergaz.Eamk," &
                          "(Select Top 1 Dpros From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode Order By Dpros Desc) As Pros " &
                          "From (Kins Inner Join Ergaz On Ergaz.Ccode=Kins.Ccode And Ergaz.Ecode=Kins.Ecode) Inner Join KinsIst On KinsIst.Ccode=Kins.Ccode And KinsIst.Ecode=Kins.Ecode And KinsIst.Ietos=Kins.Ketos And KinsIst.Imonth=Kins.Kmonth And KinsIst.Iapod=Kins.Kapod " &
                          "Where Kapod<=8 And Kepid='9999' And " & IIf(LASym(0) = True, "(", "") & IIf(LASym(1) = True, "(", "") & "((Kins.Ketos=" & Letos(0) & " And Kins.Kmonth>=" & Lapo & ") " &
                          IIf(Letos(0) = Letos(1), "And", "Or") & " (Kins.Ketos=" & Letos(1) & " And Kins.Kmonth<=" & Leos & ")"

                    ' The Easter and Christmas handling, and the Ecode list, follow the KposUsed
                    ' listing step for step.
                    If LASym(0) = True Then
                        Sql = Sql & ") Or (Kins.Ketos=" & Letos(0) & " And Kins.Kmonth=4 And Kins.Kapod=1)"
                    Else
                        If (Lapo <= 4 And Leos >= 4) Or (Lapo <= 5 And Leos >= 5) Then
                            Sql = Sql & ") And (Kins.Kapod<>1"
                        End If
                    End If

                    If LASym(1) = True Then
                        If Lapo = 1 Then
                            Sql = Sql & ") Or (Kins.Ketos=" & Letos(0) - 1 & " And Kins.Kmonth=12 And Kins.Kapod=2)"
                        Else
                            Sql = Sql & ")"
                        End If
                    Else
                        If (Lapo <= 12 And Leos >= 12) Then
                            Sql = Sql & ") And (Kins.Kapod<>2"
                        End If
                    End If

                    Sql = Sql & ") And Kins.Ccode='" & Trim(Mid(Lrec, RecCnt, 10)) & "'"

                    If Trim(Lrst) <> "" Then
                        Work = 1
                        Sql = Sql & " And ("
                        Do
                            Sql = Sql & "Kins.Ecode='" & Trim(Mid(Lrst, Work, 10)) & "' Or "
                            Work += 10
                        Loop While Work < Len(Lrst)
                        Sql = Strings.Left(Sql, Len(Sql) - 5) & "')"
                    End If
                    If LprtGen = True Then
                        Sql = Sql & " Order By Kins.Kypo,Ergaz.EstProg,Ergaz.Eepon,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod"
                    Else
                        Sql = Sql & " Order By Ergaz.EstProg,Ergaz.Eepon,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod"
                    End If

                    RstRslt1.Open(Sql, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                    If RstRslt1.RecordCount > 0 Then
                        RstRslt1.MoveFirst()
                        RecPg += 1
                        RecNos(RecPg) = RstRslt1.Bookmark
                        Call ShowEntypo()
                    End If

                End If

            ' Reads one employee given by Lrst, with Company fields joined on. Apol here takes the
            ' Dapol of the row with the latest Dpros.
            Case 37

                Sql = "Select Eepon,Eonoma,EonomPat,EariMhtr,(Select Cline From Codes Where Ccode='01' + Ergaz.Eeidik) As Eidik," &
                      "(Select Top 1 Dpros From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode Order By Dpros Desc) As Pros," &
                      "(Select Top 1 Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode Order By Dpros Desc) As Apol," &
                      "Camt,Cepon,CafmTayf,Codos,Cpolh,Ctk,Cthlef,Ceidcomp,CnomMorf,Yepon,Yonoma,Ypateras,Ytayf,Yodos,Ypolh,Ytk,Ythlef,Yafm " &
                      " From Ergaz Inner Join Company On Ergaz.Ccode=Company.Ccode Where Ergaz.Ccode='" & Trim(Lrec) & "' And Ergaz.Ecode='" & Trim(Lrst) & "'"
                RstRslt1.Open(Sql, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If RstRslt1.RecordCount > 0 Then
                    Call ShowEntypo()
                End If

            ' Lists the distinct company rows with a non-blank Eafm prefix and an Eepox value into
            ' RstRslt3.
            Case 38

                RstRslt3.Close()
                RstRslt3.Open("Select Distinct Cepon,Ceidcomp,Left(Eafm,9),Eepox,Company.Ccode From Company Inner Join Ergaz On Company.Ccode=Ergaz.Ccode " &
                              "Where Rtrim(Eafm)<>'' And Eoikodom=0 And EypalOrom<=2 And Company.Ccode='" & Trim(Mid(Lrec, RecCnt, 10)) & "'",
                              MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If RstRslt3.RecordCount > 0 Then
                    Call ShowEntypo()
                End If
                ' RstRslt3 is closed right after ShowEntypo, so ShowEntypo must finish with it
                ' before returning.
                RstRslt3.Close()

            ' Adds the coded KergazAx/KergodAx amounts of each Kins row for month Lapo into five
            ' ApodSums buckets. The form is shown only when some bucket is nonzero.
            Case 39, 40

                RstRslt3.Close()
                ' The base list already limits Kapod. The Lpar(1) filter below can only narrow it
                ' further.
                Sql = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod,Company.Camt,Company.Cepon From Kins Inner Join Company On Company.Ccode=Kins.Ccode " &
                      "Where Kins.Ccode='" & Trim(Mid(Lrec, RecCnt, 10)) & "' And Kins.Kapod In (0,1,2,3,6,8,9,10,11) And Kins.Ketos=" & Letos(0) & " And Kins.Kmonth=" & Lapo
                If Lypo <> Space(4) & New String(Chr(255), 4) & "****" Then
                    Sql = Sql & " And Kins.Kypo>='" & Mid(Lypo, 1, 4) & "' And Kins.Kypo<='" & Mid(Lypo, 5, 4) & "'"
                End If
                If Mid(Lypo, 9, 4) <> "****" Then
                    Sql = Sql & " And Kins.Kypo Like '" & Mid(Lypo, 9, 4) & "'"
                End If
                ' A first character of 9 in Lpar(1) keeps every listed Kapod. A digit d keeps d
                ' and its partner: 0 adds 9, 1 adds 10 and 2 adds 11. For example, '1' gives In
                ' (1,10).
                If Val(Strings.Left(Lpar(1), 1)) <> 9 Then
                    Sql = Sql & " And Kapod In (" & Strings.Left(Lpar(1), 1)
                    If Val(Strings.Left(Lpar(1), 1)) = 0 Then Sql = Sql & ",9"
                    If Val(Strings.Left(Lpar(1), 1)) = 1 Then Sql = Sql & ",10"
                    If Val(Strings.Left(Lpar(1), 1)) = 2 Then Sql = Sql & ",11"
                    Sql = Sql & ")"
                End If
                Sql = Sql & " Order By Kins.Ccode,Kins.Kapod"

                RstRslt3.Open(Sql, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If RstRslt3.RecordCount > 0 Then
                    ' ApodSums is cleared only when rows exist. The empty path never reads it.
                    ApodSums(0) = 0
                    ApodSums(1) = 0
                    ApodSums(2) = 0
                    ApodSums(3) = 0
                    ApodSums(4) = 0
                    RstRslt3.MoveFirst()
                    Do
                        Kin.Ccode = RstRslt3.Fields(0).Value
                        Kin.Ecode = RstRslt3.Fields(1).Value
                        Kin.Ketos = RstRslt3.Fields(2).Value
                        Kin.Kmonth = RstRslt3.Fields(3).Value
                        Kin.Kapod = RstRslt3.Fields(4).Value
                        ' LoadKinKin fills Kin from the five key fields just set. The other
                        ' arguments are passed as the literal flags shown.
                        Call LoadKinKin(Kin, False, True, True, False, False, False, False, False)

                        ' Each of the 12 KtamCod slots is matched against the 100 Tcod entries.
                        For I = 0 To 11
                            For TcodNo = 0 To 99
                                ' A slot counts only when its code is not blank, equals a Tcod
                                ' entry, and has a nonzero sum of its four amounts.
                                If Kin.KtamCod(I) = Tcod(TcodNo) And Trim(Kin.KtamCod(I)) <> "" And
                                   Kin.KergazAx(I, 0) + Kin.KergodAx(I, 0) + Kin.KergazAx(I, 1) + Kin.KergodAx(I, 1) <> 0 Then
                                    Select Case Kin.Kapod
                                        Case 0, 6
                                            ' For Kapod 0 and 6, the first amount pair goes to
                                            ' bucket 0 and the second to bucket 4. With ProgCode
                                            ' '0001', CatKin of each pair is subtracted. IIf
                                            ' evaluates both arguments, so CatKin is called even
                                            ' when its result is discarded.
                                            ApodSums(0) = ApodSums(0) + Kin.KergazAx(I, 0) + Kin.KergodAx(I, 0) - IIf(Kin.ProgCode = "0001", CatKin(Kin, Kin.KergazAx(I, 0) + Kin.KergodAx(I, 0)), 0)
                                            ApodSums(4) = ApodSums(4) + Kin.KergazAx(I, 1) + Kin.KergodAx(I, 1) - IIf(Kin.ProgCode = "0001", CatKin(Kin, Kin.KergazAx(I, 1) + Kin.KergodAx(I, 1)), 0)
                                            ' When Kprim or Kisol is set, the 18 YergazAx/YergodAx
                                            ' amounts for the slot are moved from bucket 0 to
                                            ' bucket 4. The total of the two buckets stays the
                                            ' same.
                                            If Kin.Kprim <> 0 Or Kin.Kisol <> 0 Then
                                                For K = 0 To 17
                                                    ApodSums(4) = ApodSums(4) + Kin.YergazAx(K, I) + Kin.YergodAx(K, I)
                                                    ApodSums(0) = ApodSums(0) - Kin.YergazAx(K, I) - Kin.YergodAx(K, I)
                                                Next
                                            End If
                                        ' For Kapod 1 to 3 the bucket index is the Kapod itself.
                                        Case 1, 2, 3
                                            ApodSums(Kin.Kapod) = ApodSums(Kin.Kapod) + Kin.KergazAx(I, 0) + Kin.KergodAx(I, 0) - IIf(Kin.ProgCode = "0001", CatKin(Kin, Kin.KergazAx(I, 0) + Kin.KergodAx(I, 0)), 0)
                                        ' Kapod 9, 10 and 11 can be selected but match no Case, so
                                        ' they add nothing.
                                        Case 8
                                            ApodSums(4) = ApodSums(4) + Kin.KergazAx(I, 0) + Kin.KergodAx(I, 0) - IIf(Kin.ProgCode = "0001", CatKin(Kin, Kin.KergazAx(I, 0) + Kin.KergodAx(I, 0)), 0)
                                    End Select
                                    ' Only the first matching Tcod entry counts for a slot.
                                    Exit For
                                End If
                            Next
                        Next

                        RstRslt3.MoveNext()
                    Loop Until RstRslt3.EOF

                    ' A nonzero total means at least one bucket is nonzero.
                    If ApodSums(0) + ApodSums(1) + ApodSums(2) + ApodSums(3) + ApodSums(4) <> 0 Then
                        OneFnd = True
                        ' ApodNo ends at the lowest nonzero bucket. For example, buckets
                        ' (0,0,120,0,0) give 2.
                        ApodNo = 0
                        Do
                            If ApodSums(ApodNo) <> 0 Then Exit Do
                            ApodNo += 1
                            If ApodNo > 4 Then Exit Do
                        Loop While True
                        If ApodNo <= 4 Then
                            Call ShowEntypo()
                        End If
                    Else
                        If Direction = 0 Then
                            Call NextRec()
                        Else
                            Call PrevRec()
                        End If
                    End If
                Else
                    ' When no Kins rows exist at all, the company is skipped in the current
                    ' direction.
                    If Direction = 0 Then
                        Call NextRec()
                    Else
                        Call PrevRec()
                    End If
                End If

            ' Here Lrst must already be a ready SQL list of quoted Ecodes, and LapodEpil a
            ' comma-separated Kapod list. This is not the flag string used in the company listing
            ' branch.
            Case 41

                RstRslt1.Open("Select Ecode,Kapod From Kins Where Ccode='" & Lrec & "' And Ecode In (" & Lrst & ") And Ketos=" & Letos(0) & " And Kmonth=" & Lapo & " And Kapod In (" & LapodEpil & ")",
                              MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If RstRslt1.RecordCount > 0 Then
                    Call ShowEntypo()
                End If

            ' Reads the Oik rows of project Lypo for Letos(0)/Lapo with Oapod 0. Lsel 43 takes
            ' amount columns and Lsel 143 takes Xhmer/Xores and Odiast columns.
            Case 43, 143

                For I = 0 To 999
                    RecNos(I) = 0
                Next
                RecPg = -1
                ' Wdate starts at the OLE Automation zero date, and ErgCnt starts at zero.
                Wdate = DateTime.FromOADate(0)
                ErgCnt = 0

                If Lsel = 43 Then
                    RstRslt1.Open("Select Oik.Ecode,Odays,Omisthos,Oaxia01,Oaxia02,Oaxia03,Oaxia04,Oaxia05,Oaxia06,Oaxia07,Oaxia08,Oaxia3,OepidAxia1,OepidAxia2," &
                                  "Osposo101,Osposo102,Osposo103,Osposo104,Osposo105,Osposo106,Osposo107,Osposo108,Osposo109,Osposo110,Osposo111,Osposo112,Osposo113,Osposo114,Osposo115," &
                                  "Osposo116,Osposo117,Osposo118,Osposo119,Osposo120,Osposo121,Osposo122,Osposo123,Osposo124,Osposo125,Osposo126,Osposo127,Osposo128,Osposo129,Osposo130," &
                                  "Osposo201,Osposo202,Osposo203,Osposo204,Osposo205,Osposo206,Osposo207,Osposo208,Osposo209,Osposo210,Osposo211,Osposo212,Osposo213,Osposo214,Osposo215," &
                                  "Osposo216,Osposo217,Osposo218,Osposo219,Osposo220,Osposo221,Osposo222,Osposo223,Osposo224,Osposo225,Osposo226,Osposo227,Osposo228,Osposo229,Osposo230," &
                                  "Cpateras,Cthlef,Cemail,SepeCode,(Select SepePer From YpSepe Where YpSepe.SepeCode=Ypo.SepeCode) As Sepe,Pamoe,PapdPer1+PapdPer2,Podos,Ppolh,Ptk,Aepon,Aonoma,Aafm," &
                                  "Cepon,Cafmtayf,Eafm,Eamk,EariMhtr,Eepon,Eonoma,EonomPat,EaaAlod," &
                                  "(Select Top 1 Dpros From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode Order By Dpros Desc) As Pros,EkadEid " &
                                  "From (((Oik Inner Join Project On Oik.Ccode=Project.Ccode And Oik.Pcode=Project.Pcode) Inner Join Ergaz On Oik.Ccode=Ergaz.Ccode And Oik.Ecode=Ergaz.Ecode) " &
                                  "Inner Join Ypo On Ypo.Ccode=Ergaz.Ccode And Ypo.Ycode=Ergaz.Eypo) Inner Join Company On Company.Ccode=Oik.Ccode " &
                                  "Where Oik.Ccode='" & Lrec & "' And Oik.Pcode='" & Lypo & "' And Oetos=" & Letos(0) & " And Omonth=" & Lapo & " And Oapod=0 Order By Oik.Ecode",
                                  MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                Else
                    RstRslt1.Open("Select Oik.Ecode,Xhmer,Xores1,Xores2,Odiast1,Odiast2,Odiast3,Odiast4,Cpateras,Cthlef,Cemail,SepeCode," &
                                  "(Select SepePer From YpSepe Where YpSepe.SepeCode=Ypo.SepeCode) As Sepe,Pamoe,PapdPer1+PapdPer2,Podos,Ppolh,Ptk,Aepon,Aonoma,Aafm," &
                                  "Cepon,Cafmtayf,Eafm,Eamk,EariMhtr,Eepon,Eonoma,EonomPat,EaaAlod," &
                                  "(Select Top 1 Dpros From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode Order By Dpros Desc) As Pros,EkadEid " &
                                  "From (((Oik Inner Join Ergaz On Oik.Ccode=Ergaz.Ccode And Oik.Ecode=Ergaz.Ecode) Inner Join Project On Oik.Ccode=Project.Ccode And Oik.Pcode=Project.Pcode) " &
                                  "Inner Join Company On Oik.Ccode=Company.Ccode) Inner Join Ypo On Ypo.Ccode=ergaz.Ccode And Ypo.Ycode=Ergaz.Eypo " &
                                  "Where Oik.Ccode='" & Lrec & "' And Oik.Pcode='" & Lypo & "' And Oetos=" & Letos(0) & " And Omonth=" & Lapo & " And Oapod=0 Order By Oik.Ecode",
                                  MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                End If

                ' RecPg becomes 0 and the first bookmark is kept for paging.
                If RstRslt1.RecordCount > 0 Then
                    RecPg += 1
                    RecNos(RecPg) = RstRslt1.Bookmark
                    Call ShowEntypo()
                End If

            ' Reads one employee given by Lrst.
            Case 44

                ErgCnt = 0
                ' ErgRest is joined with an inner join here, so an employee without an ErgRest row
                ' returns nothing.
                RstRslt1.Open("Select Ergaz.*,PrXora,PrSxOnom,PrSxoli,PrTmhma,PrEggr,Yepon,Yonoma,Yafm,Lepon,Lodos,Lafm,Thores1,ThStart,ThEnd,EidCode,Eemail,EadDiamNum,EadDiamDat," &
                              "EekdArxi,EekdDat,ElhxhDat,Eflags,Yphk,Cemail,Ypo.Ythl,Ypo.OaedCode,Ypo.SepeCode,Ymain,Ypar,YkadEfor,Yika,Yaddr,Ycity,Ypo.Ytk,Ypo.PerCode,Ypo.KalCode,Ypo.DimCode,Ypo.KoinCode," &
                              "Cepon,Cpateras,Camt,Cdoy,CafmTayf,CnomMorf,CergOrg,CkadEfor " &
                              "From ((Ergaz Inner Join Company On Ergaz.Ccode=Company.Ccode) Inner Join Ypo On Ypo.Ccode=Ergaz.Ccode And Ypo.Ycode=Ergaz.Eypo) " &
                              "Inner join ErgRest On ErgRest.Ccode=Ergaz.Ccode And ErgRest.Ecode=Ergaz.Ecode " &
                              "Where Ergaz.Ccode='" & Lrec & "' And Ergaz.Ecode='" & Lrst & "'",
                              MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If RstRslt1.RecordCount > 0 Then
                    Call ShowEntypo()
                End If

            Case 45, 46

                ' Pages is reset once before the slot loop, not per employee found.
                Pages = 0
                Do
                    Sql = "Select Ergaz.*,Eflags,Ocode,ErgRest.EtopErg,Odial,OdialOres,Ypo.Yaddr,Ypo.Ycity,Ypo.Ytk," &
                          "(Select Top 1 Sper From Symb Where Symb.Scode=Ergaz.Escode And Symb.Spin=Ergaz.Espin) As Symb,Oores," &
                          "(Select Top 1 Dpros From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode Order By Dpros Desc) As Pros," &
                          "(Select Top 1 Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode Order By Dapol Desc) As Apol," &
                          "(Select Cline From Codes Where Ccode='01' + Ergaz.Eeidik) As Eidik " &
                          "From (((Ergaz Inner Join Ypo On Ypo.Ccode=Ergaz.Ccode And Ypo.Ycode=Ergaz.Eypo) Inner Join Orario On Ergaz.Eorario=Orario.Ocode) " &
                          "Left Outer Join ErgRest On Ergaz.Ccode=ErgRest.Ccode And Ergaz.Ecode=ErgRest.Ecode) "
                    Sql = Sql & "Where Ergaz.Ccode='" & Trim(Lrec) & "' And Ergaz.Ecode='" & Trim(Mid(Lrst, RecCnt, 10)) & "'"

                    RstRslt1.Open(Sql, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                    If RstRslt1.RecordCount > 0 Then
                        Call ShowEntypo()
                        Exit Do
                    End If
                    RstRslt1.Close()
                    RecCnt += 10
                    If RecCnt > Len(Lrst) Then Exit Do
                Loop While True

            ' Lrst has a fixed layout: characters 1 to 10 are Pcode, 11 to 14 Jcode, 15 to 24
            ' Ecode, 25 to 28 Oetos, 29 and 30 Omonth, and 31 Oapod.
            Case 47

                ' The first two columns are sums computed in SQL: total days, and Omisthos plus
                ' the thirty Osposo1xx amounts.
                RstRslt1.Open("Select Ohmeres1+Ohmeres2+Ohmeres3+Ohmeres4," &
                              "Omisthos+Osposo101+Osposo102+Osposo103+Osposo104+Osposo105+Osposo106+Osposo107+Osposo108+Osposo109+Osposo110+Osposo111+Osposo112+Osposo113+Osposo114+Osposo115" &
                              "+Osposo116+Osposo117+Osposo118+Osposo119+Osposo120+Osposo121+Osposo122+Osposo123+Osposo124+Osposo125+Osposo126+Osposo127+Osposo128+Osposo129+Osposo130," &
                              "Cepon,Pamoe,CafmTayf,Yepon,Yonoma,Yodos,Ypolh,Ytk,Eepon,Eonoma,EonomPat,EonomMht,EhmGenDt,Eamk,Etaft,Eafm,EariMhtr,Eodos+' '+Earithm,Epolh,Etk,Eoikokat,Etriet,Eafm,Podos,Ppolh,Ptk " &
                              "From ((Oik Inner Join Project On Oik.Ccode=Project.Ccode And Oik.Pcode=Project.Pcode) Inner Join Company On Oik.Ccode=Company.Ccode) " &
                              "Inner Join Ergaz On Oik.Ccode=Ergaz.Ccode And Oik.Ecode=Ergaz.Ecode " &
                              "Where Oik.Ccode='" & Lrec & "' And Oik.Pcode='" & Trim(Mid(Lrst, 1, 10)) & "' And Oik.Jcode='" & Trim(Mid(Lrst, 11, 4)) &
                              "' And Oik.Ecode='" & Trim(Mid(Lrst, 15, 10)) & "' And Oetos=" & Trim(Mid(Lrst, 25, 4)) &
                              " And Omonth=" & Val(Mid(Lrst, 29, 2)) & " And Oapod=" & Trim(Mid(Lrst, 31, 1)),
                              MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If RstRslt1.RecordCount > 0 Then
                    Call ShowEntypo()
                End If
                ' RstRslt1 is closed after ShowEntypo returns, so ShowEntypo must finish reading
                ' it first.
                RstRslt1.Close()

            ' Lists every employee on the project in the first 10 characters of Lrst for
            ' Letos(0)/Lapo with Oapod 0.
            Case 48

                RstRslt1.Open("Select Oik.Ccode,Oik.Pcode,Jcode,Oik.Ecode,PapdPer1+PapdPer2,Pamoe,Aepon,Aonoma,Apatera,Aodos,Apolh,Eepon,Eonoma,Eoikokat,Etriet,EonomPat,EonomMht,EhmGenDt,EtoposGen,Etaft,Ethl1,Eodos,Earithm,Epolh,Etk " &
                              "From (Oik Inner Join Project On Oik.Ccode=Project.Ccode And Oik.Pcode=Project.Pcode) Inner Join Ergaz On Oik.Ccode=Ergaz.Ccode And Oik.Ecode=Ergaz.Ecode " &
                              "Where Oik.Ccode='" & Lrec & "' And Oik.Pcode='" & Trim(Mid(Lrst, 1, 10)) & "' And Oetos=" & Letos(0) & " And Omonth=" & Lapo & " And Oapod=0 Order By Oik.Ccode,Oik.Ecode",
                              MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If RstRslt1.RecordCount > 0 Then
                    Call ShowEntypo()
                End If

        End Select

        ' When Lpdf is set and Lemail is not 2, the pages built so far are saved to a PDF named
        ' after the company under C:\ and may be mailed. Lemail 2 gives message 27 instead.
        If Lpdf Then
            If Not Lemail = 2 Then

                ' For Lsel 20 to 29, 45 and 46, one file named after the whole of Lrec is saved,
                ' and LpdfAsk stops later calls from saving it again. The Pdf is not cleared in
                ' this path.
                If (Lsel >= 20 And Lsel < 30) Or Lsel = 45 Or Lsel = 46 Then
                    ' GetFile's result decides whether the file is written.
                    If LpdfAsk = False Then
                        FlExtName = "C:\" & Trim(Lrec) & ".pdf"
                        LpdfOk = GetFile(Trim(Lrec), "")
                        If LpdfOk Then
                            Pdf.SaveToFile(FlExtName)
                        End If
                        LpdfAsk = True
                    End If
                Else
                    ' Other forms save one file per company slot.
                    FlExtName = "C:\" & Trim(Mid(Lrec, RecCnt, 10)) & ".pdf"
                    LpdfOk = GetFile(Trim(Mid(Lrec, RecCnt, 10)), "")
                    If LpdfOk Then
                        Pdf.SaveToFile(FlExtName)
                    End If
                    ' The document is cleared and the page counter reset only in this path, so
                    ' each company slot starts a fresh PDF.
                    Pdf.Clear()
                    PdfPage = 0
                End If

                ' Mail is attempted only when Lemail is 1 and the file named in FlExtName exists.
                If Lemail = 1 And Dir(FlExtName) <> "" And Trim(FlExtName) <> "" Then
                    ' SMTP sending needs both the server and the sender address in GlParam. If
                    ' either is missing, message 17 appears and the method returns.
                    If EmailTyp = 1 And (Lbprog.GlParam.Smtp = "" Or Lbprog.GlParam.Uemail = "") Then
                        Call ErrMess(17, "", "", 0)
                        Exit Sub
                    End If
                    RstRslt2.Open("Select Cemail From Company Where Ccode='" & Trim(Mid(Lrec, RecCnt, 10)) & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                    If RstRslt2.RecordCount > 0 Then
                        ' The address box is pre-filled with the company's Cemail, and a blank
                        ' answer sends nothing.
                        Address = InputBox("Διεύθυνση αποστολής", "Αποστολή E-Mail", RstRslt2.Fields(0).Value)
                        If Address <> "" Then
                            ' The SmtpMail program in the program folder is started with a command
                            ' line that also addresses a copy to the sender. User, password and
                            ' port are added only when set.
                            If EmailTyp = 1 Then
                                DosStr = My.Application.Info.DirectoryPath & "\SmtpMail" &
                                         " From=" & Lbprog.GlParam.Uemail & " To=" & Address &
                                         " To=" & Lbprog.GlParam.Uemail & " Body=""" & Trim(Me.Text) & """" &
                                         " Subject=""" & Trim(Me.Text) & """ Attachment=""" & FlExtName & """" &
                                         " Server=""" & Lbprog.GlParam.Smtp & """" & IIf(Trim(Lbprog.GlParam.Usr) <> "", " user=" & Lbprog.GlParam.Usr, "") &
                                         IIf(Trim(Lbprog.GlParam.Pws) <> "", " password=" & Lbprog.GlParam.Pws, "") &
                                         IIf(Lbprog.GlParam.Port <> 0, " port=" & Lbprog.GlParam.Port, "") &
                                         " " & Lbprog.GlParam.Asfal & " License=YOUR_SMTPMAIL_LICENSE_KEY"
                                Shell(DosStr, vbNormalFocus)
                            End If
                            ' EmailTyp 2 sends through Outlook automation, attaching the file by
                            ' value.
                            If EmailTyp = 2 Then
                                Email = CreateObject("Outlook.Application")
                                Item = Email.CreateItem(Microsoft.Office.Interop.Outlook.OlItemType.olMailItem)
                                Item.To = Address
                                Item.Subject = Trim(Me.Text)
                                Attach = Item.Attachments.Add(FlExtName, Microsoft.Office.Interop.Outlook.OlAttachmentType.olByValue)
                                Item.Send()
                                Email.Quit()
                                Attach = Nothing
                                Item = Nothing
                                Email = Nothing
                            End If
                        End If
                    End If
                    RstRslt2.Close()
                    ' Delay(5) runs after each mailing attempt.
                    Call Delay(5)
                End If
            Else
                Call ErrMess(27, "", "", 0)
            End If
        End If

        ' The handler is switched off before the normal exit, so the ExtErr code only runs after
        ' an error.
        On Error GoTo 0
        Exit Sub

ExtErr:
        ' This one error number shows message 91, switches the handler off and closes the form.
        If Err.Number = -2147467259 Then
            Call ErrMess(91, "", "", 0)
            On Error GoTo 0
            Close()
        Else
            ' Any other error continues at the statement after the one that failed, so the branch
            ' goes on with whatever state that statement left.
            Resume Next
        End If

    End Sub


End Class
