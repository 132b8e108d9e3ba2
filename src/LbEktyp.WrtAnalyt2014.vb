' Builds a per-year SQL query over Kins, KinsIst, Ergaz and Company, filtered by the ErgEpil
' category and a company range, pattern or explicit list, and opens it as a static read-only
' recordset sorted by company, Eafm and category. For each company, the outer loop opens file
' number 1 and rewinds to a bookmark on that company's first row for five passes in a fixed order.
' The first two passes accumulate amounts into Movplhr, Totals, Mpon and elef through the
' *_Analyt2014 helpers, the second covering only Kapod 5 rows. The last three write group records
' under the Timi values "01", "37" and "15". The flags teliko and RecsChk change between passes,
' and module-level CompCode, FlExtName, TaxisCode and TaxisPass are set here for the helpers. The
' file is then zipped with 7za and handed to Transfer_Analyt2014.
Partial Module LbEktyp

    ''' <summary>
    ''' Acomp and Ecomp bound Ccode, and Mcomp is a Like pattern that is ignored when empty or ten
    ''' asterisks. A non-empty EpilComp, a run of 10-character codes, replaces those filters.
    ''' Oikodom False keeps only Eoikodom=0 rows. ErgEpil 1 or 2 picks the query, and WrtAuto adds
    ''' GetRstApod_Analyt2014 calls for ErgEpil 1.
    ''' </summary>
    Public Sub WrtAnalyt2014(ByVal Acomp As String, ByVal Ecomp As String, ByVal Mcomp As String, ByVal Etos As Short, _
                             ByVal Oikodom As Boolean, ByVal EpilComp As String, ByVal WrtAuto As Boolean, ByVal ErgEpil As Byte)
        Dim rsA As New ADODB.Recordset
        ' Per-group accumulators indexed (0..7, 0..1), cleared for each company; this routine
        ' reads (1,0) and (1,1) directly and derives (3,0) from (4,0).
        Dim Movplhr(7, 1) As Integer
        Dim Totals(7) As Integer
        Dim teliko As Boolean
        Dim KinKin As Lbprog.Kinrec
        ' Bookmark of the current company's first row; every pass rewinds to it so all passes see
        ' the same rows.
        Dim BkMark
        Dim RecsChk As Boolean
        Dim virtual As String
        Dim OldXr As String
        Dim OldKat As Short
        Dim Totxr(2) As Integer
        Dim Mpon(4) As Integer
        ' Per-company amount fed by SumOne_Analyt2014 and, in the third pass, by KepidAxia values
        ' of Kapod 5 rows.
        Dim elef As Integer
        Dim ApoKin As Boolean
        Dim Timi As String
        Dim PosoPoso As Integer
        ' The selection loop below consumes EpilComp ten characters at a time, so this copy
        ' restores it for the Union part.
        Dim EpilSave As String = EpilComp

        On Error GoTo hditer

        KinKin.Initialize()
        ' Runs before the Ccode filters are built from Acomp, Ecomp and Mcomp.
        Call FixOria(Acomp, Ecomp, Mcomp, 10)
        ' PosoPoso, passed here for year Etos, is the percentage (in hundredths) used by the
        ' Movplhr(3,0) gross-up and by GetPlhr_Analyt2014.
        Call LoadParams(Etos, PosoPoso, Totxr)

        Select Case ErgEpil
            'Εργαζόμενοι
            Case 1
                ' Field order matters: the loops read Eafm at Count-3, the category at Count-7,
                ' CtaxisPass at Count-16 and CtaxisCode at Count-17, so adding or moving a column
                ' shifts all of them.
                virtual = "Select Ergaz.Ccode," & _
                    "Kins.Ecode," & _
                    "Kins.Ketos," & _
                    "Kins.Kmonth," & _
                    "Kins.Kapod," & _
                    "Company.CtaxisCode," & _
                    "Company.CtaxisPass," & _
                    "Company.Cepon," & _
                    "Company.Cpateras," & _
                    "Company.CafmTayf," & _
                    "Company.CeidComp," & _
                    "Company.Codos," & _
                    "Company.Cpolh," & _
                    "Company.Ctk," & _
                    "Company.Cmon," & _
                    "Ergaz.EypalOrom," & _
                    "Ergaz.Eepon," & _
                    "Ergaz.Eonoma," & _
                    "Ergaz.EonomPat," & _
                    "Ergaz.Eafm," & _
                    "Ergaz.Etekna," & _
                    "Ergaz.Eamk " & _
                    "From ((Kins Inner Join KinsIst On (Kins.Ccode=KinsIst.Ccode And Kins.Ecode=KinsIst.Ecode And Kins.Ketos=KinsIst.Ietos And Kins.Kmonth=KinsIst.Imonth And Kins.Kapod=KinsIst.Iapod)) " & _
                    "Inner Join Ergaz On (Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode)) " & _
                    "Inner Join Company On Kins.Ccode=Company.Ccode " & _
                    "Where ((Ergaz.EypalOrom<=2) Or (Ergaz.EypalOrom=4)) And Ergaz.Efmy=1 And Kins.Ketos=" & Etos & _
                    IIf(Oikodom = False, " And Ergaz.Eoikodom=0", "")
                'Συνταξιούχοι
            Case 2
                ' Same columns as the ErgEpil 1 query except position Count-7 holds EapodType,
                ' which then serves directly as the category key.
                virtual = "Select Ergaz.Ccode," & _
                   "Kins.Ecode," & _
                   "Kins.Ketos," & _
                   "Kins.Kmonth," & _
                   "Kins.Kapod," & _
                   "Company.CtaxisCode," & _
                   "Company.CtaxisPass," & _
                   "Company.Cepon," & _
                   "Company.Cpateras," & _
                   "Company.CafmTayf," & _
                   "Company.CeidComp," & _
                   "Company.Codos," & _
                   "Company.Cpolh," & _
                   "Company.Ctk," & _
                   "Company.Cmon," & _
                   "Ergaz.EapodType," & _
                   "Ergaz.Eepon," & _
                   "Ergaz.Eonoma," & _
                   "Ergaz.EonomPat," & _
                   "Ergaz.Eafm," & _
                   "Ergaz.Etekna," & _
                   "Ergaz.Eamk " & _
                   "From ((Kins Inner Join KinsIst On (Kins.Ccode=KinsIst.Ccode And Kins.Ecode=KinsIst.Ecode And Kins.Ketos=KinsIst.Ietos And Kins.Kmonth=KinsIst.Imonth And Kins.Kapod=KinsIst.Iapod)) " & _
                   "Inner Join Ergaz On (Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode)) " & _
                   "Inner Join Company On Kins.Ccode=Company.Ccode " & _
                   "Where Ergaz.EypalOrom=3 And Ergaz.Efmy=1 And Kins.Ketos=" & Etos & _
                   IIf(Oikodom = False, " And Ergaz.Eoikodom=0", "")
        End Select

        'Επιλογή Εταιρείας
        If EpilComp = "" Then
            ' Quotes are doubled so codes form valid SQL literals; with no bound and no real
            ' pattern, no Ccode filter is added.
            If Acomp <> "" Or Ecomp <> "" Or (Mcomp <> "" And Mcomp <> New String("*", 10)) Then
                virtual = virtual & " And Kins.Ccode>='" & Replace(Trim(Acomp), "'", "''") & "' And Kins.Ccode<='" & Replace(Trim(Ecomp), "'", "''") & "'"
                If Mcomp <> "" And Mcomp <> New String("*", 10) Then
                    virtual = virtual & " And Kins.Ccode Like '" & Replace(Trim(Mcomp), "'", "''") & "'"
                End If
            End If
        Else
            ' Each 10-character slice is trimmed and ORed, then the trailing " Or " (4 characters)
            ' is cut, e.g. 20 characters give (Ergaz.Ccode='A' Or Ergaz.Ccode='B'). The length
            ' must be a multiple of 10, since a shorter tail makes Right's length negative, which
            ' raises an error caught by hditer.
            virtual = virtual & " And ("
            Do
                virtual = virtual & "Ergaz.Ccode='" & Replace(Trim(Mid(EpilComp, 1, 10)), "'", "''") & "' Or "
                EpilComp = Microsoft.VisualBasic.Right(EpilComp, Microsoft.VisualBasic.Len(EpilComp) - 10)
            Loop Until EpilComp = ""
            virtual = Microsoft.VisualBasic.Left(virtual, Len(virtual) - 4) & ")"
        End If

        ' For ErgEpil 1 a Union adds Ergaz rows with Ketos, Kmonth and Kapod set to 0; Ketos 0 is
        ' what later passes use to tell these rows from Kins rows.
        If ErgEpil = 1 Then
            EpilComp = EpilSave
            virtual = virtual & " Union "
            virtual = virtual & "Select Ergaz.Ccode," & _
                        "Ergaz.Ecode," & _
                        "0," & _
                        "0," & _
                        "0," & _
                        "Company.CtaxisCode," & _
                        "Company.CtaxisPass," & _
                        "Company.Cepon," & _
                        "Company.Cpateras," & _
                        "Company.CafmTayf," & _
                        "Company.CeidComp," & _
                        "Company.Codos," & _
                        "Company.Cpolh," & _
                        "Company.Ctk," & _
                        "Company.Cmon," & _
                        "Ergaz.EypalOrom," & _
                        "Eepon," & _
                        "Eonoma," & _
                        "EonomPat," & _
                        "Ergaz.Eafm," & _
                        "Etekna," & _
                        "Eamk " & _
                        "From Ergaz Inner Join Company On Ergaz.Ccode=Company.Ccode " & _
                        "Where ((Ergaz.EypalOrom<=2) Or (Ergaz.EypalOrom=4)) And Ergaz.Efmy=1" & _
                        IIf(Oikodom = False, " And Ergaz.Eoikodom=0", "")
            ' The same company filter is repeated on Ergaz.Ccode because this part of the Union
            ' has no Kins table.
            If EpilComp = "" Then
                If Acomp <> "" Or Ecomp <> "" Or (Mcomp <> "" And Mcomp <> New String("*", 10)) Then
                    virtual = virtual & " And Ergaz.Ccode>='" & Replace(Trim(Acomp), "'", "''") & "' And Ergaz.Ccode<='" & Replace(Trim(Ecomp), "'", "''") & "'"
                    If Mcomp <> "" And Mcomp <> New String("*", 10) Then
                        virtual = virtual & " And Ergaz.Ccode Like '" & Replace(Trim(Mcomp), "'", "''") & "'"
                    End If
                End If
            Else
                virtual = virtual & " And ("
                Do
                    virtual = virtual & "Ergaz.Ccode='" & Replace(Trim(Mid(EpilComp, 1, 10)), "'", "''") & "' Or "
                    EpilComp = Microsoft.VisualBasic.Right(EpilComp, Microsoft.VisualBasic.Len(EpilComp) - 10)
                Loop Until EpilComp = ""
                virtual = Microsoft.VisualBasic.Left(virtual, Len(virtual) - 4) & ")"
            End If
            ' Keeps employees with an ErgPlhr row for the year but no Kins row for that year other
            ' than Kapod 5.
            virtual = virtual & " And Ecode In (Select Ecode From ErgPlhr Where ErgPlhr.Ccode=Ergaz.Ccode And ErgPlhr.Ecode=Ergaz.Ecode And Petos=" & Etos & ")" & _
                " And Ecode Not In (Select Ecode From Kins Where Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode And Ketos=" & Etos & " And Kapod<>5)"
        End If

        'Ταξινόμηση
        If ErgEpil = 1 Then
            ' The Order By applies to the whole Union; every pass detects group breaks by
            ' comparing with the previous row, so this order is required.
            virtual = virtual & " Order By Ergaz.Ccode,Ergaz.Eafm,Ergaz.EypalOrom"
        Else
            virtual = virtual & " Order By Ergaz.Ccode,Ergaz.Eafm,Ergaz.EypalOrom,Ergaz.EapodType"
        End If

        ' Stays False for the first two passes and becomes True before the writing passes; it is
        ' passed to GetPlhr_Analyt2014.
        teliko = False
        ' The static cursor provides the RecordCount
        ' and the Bookmark rewinds used below.
        rsA.Open(virtual, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        ' An empty result shows message 18 and goes straight to cleanup.
        If rsA.RecordCount > 0 Then
            rsA.MoveFirst()
            ' One iteration per company: each pass stops on the next company's first row without
            ' moving past it, so the next iteration starts there.
            Do
                elef = 0
                RecsChk = True
                'Αρχικοποιείσαμε τους πίνακες
                For I = 0 To 11
                    ' Only indices 0 through 7 exist, so this guard keeps iterations 8 to 11 off
                    ' the arrays.
                    If I <= 7 Then
                        Movplhr(I, 0) = 0
                        Movplhr(I, 1) = 0
                        Totals(I) = 0
                    End If
                Next
                ' An empty CompCode and OldXr mean no previous row yet, which suppresses the break
                ' logic on a pass's first row.
                CompCode = ""
                OldXr = ""
                OldKat = -1
                If Not rsA.EOF Then BkMark = rsA.Bookmark
                FlExtName = "C:\JL10"
                ' A False return jumps to ex and ends the whole run, not just this company;
                ' FileOpen and the archive use FlExtName as it stands after this call.
                If Lbmodule.GetFile(rsA.Fields(0).Value, "") Then
                    FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)
                    ' First pass: totals rows that are neither Kapod 5 nor Union rows. A change of
                    ' category, of the first 9 characters of Eafm, or of company closes the
                    ' previous group.
                    Do
                        ' For ErgEpil 1 the key folds EypalOrom 2 or below into 0 and keeps 4, so
                        ' EypalOrom 1 and 2 share a group while 4 starts a new one.
                        If (OldKat <> IIf(ErgEpil = 1, IIf(rsA.Fields(rsA.Fields.Count - 7).Value <= 2, 0, 4), rsA.Fields(rsA.Fields.Count - 7).Value) Or _
                              OldXr <> Microsoft.VisualBasic.Left(rsA.Fields(rsA.Fields.Count - 3).Value, 9) Or CompCode <> Trim(rsA.Fields(0).Value)) And Not (OldXr = "") Then
                            If ErgEpil = 1 Then
                                Call GetPlhr_Analyt2014(rsA, Movplhr, Mpon, Etos, teliko, PosoPoso)
                            End If
                            Call FixTotal_Analyt2014(rsA, Movplhr, Totals, elef, RecsChk, ErgEpil)
                            If (OldXr <> Microsoft.VisualBasic.Left(rsA.Fields(rsA.Fields.Count - 3).Value, 9) Or CompCode <> Trim(rsA.Fields(0).Value)) And ErgEpil = 1 Then
                                Call GetRestApod_Analyt2014(rsA, Movplhr, RecsChk, Mpon, Totals, Etos, elef, ErgEpil, Timi)
                            End If
                        End If
                        ' On a company change the last group is finalised again and the loop exits
                        ' without MoveNext, leaving the cursor on the new company's first row.
                        If CompCode <> Trim(rsA.Fields(0).Value) And CompCode <> "" Then
                            Call FixTotal_Analyt2014(rsA, Movplhr, Totals, elef, RecsChk, ErgEpil)
                            If WrtAuto And ErgEpil = 1 Then Call GetRstApod_Analyt2014(rsA, Movplhr, RecsChk, Totals, Etos, elef, ErgEpil, Timi)
                            Exit Do
                        End If
                        CompCode = Trim(rsA.Fields(0).Value)
                        OldXr = Microsoft.VisualBasic.Left(rsA.Fields(rsA.Fields.Count - 3).Value, 9)
                        OldKat = IIf(ErgEpil = 1, IIf(rsA.Fields(rsA.Fields.Count - 7).Value <= 2, 0, 4), rsA.Fields(rsA.Fields.Count - 7).Value)
                        ' TaxisCode and TaxisPass are module-level and take the current row's
                        ' company credentials.
                        TaxisCode = Trim(rsA.Fields(rsA.Fields.Count - 17).Value)
                        TaxisPass = Trim(rsA.Fields(rsA.Fields.Count - 16).Value)

                        ' Ketos 0 marks Union rows with no Kins data, and Kapod 5 rows are left to
                        ' the second pass.
                        If rsA.Fields(2).Value <> 0 And rsA.Fields(4).Value <> 5 Then
                            KinKin.Ccode = rsA.Fields(0).Value
                            KinKin.Ecode = rsA.Fields(1).Value
                            KinKin.Ketos = rsA.Fields(2).Value
                            KinKin.Kmonth = rsA.Fields(3).Value
                            KinKin.Kapod = rsA.Fields(4).Value
                            ' LoadKinKin fills KinKin before CalcKinSums, so the sums and
                            ' SumOne_Analyt2014 use the loaded record.
                            Call Lbprog.LoadKinKin(KinKin, False, False, True, False, False, False, False, False)
                            Call Lbprog.CalcKinSums(KinKin)
                            Call SumOne_Analyt2014(KinKin, Movplhr, elef, RecsChk, ErgEpil)
                        End If
                        rsA.MoveNext()
                    Loop Until rsA.EOF
                    ' Runs only when the last company reached EOF; an Exit Do above has already
                    ' finalised the group.
                    If rsA.EOF Then
                        If ErgEpil = 1 Then
                            Call GetPlhr_Analyt2014(rsA, Movplhr, Mpon, Etos, teliko, PosoPoso)
                        End If
                        Call FixTotal_Analyt2014(rsA, Movplhr, Totals, elef, RecsChk, ErgEpil)
                        If ErgEpil = 1 Then Call GetRestApod_Analyt2014(rsA, Movplhr, RecsChk, Mpon, Totals, Etos, elef, ErgEpil, Timi)
                        If WrtAuto And ErgEpil = 1 Then Call GetRstApod_Analyt2014(rsA, Movplhr, RecsChk, Totals, Etos, elef, ErgEpil, Timi)
                    End If
                    ' end επόμενη εγγραφή
                    rsA.Bookmark = BkMark
                    ' Second pass: only Kapod 5 rows are summed, and each Eafm group is grossed up
                    ' before being totalled.
                    CompCode = ""
                    OldXr = ""
                    OldKat = -1

                    Do
                        If OldXr <> Microsoft.VisualBasic.Left(rsA.Fields(rsA.Fields.Count - 3).Value, 9) And OldXr <> "" And Movplhr(1, 0) <> 0 Then
                            ' Gross-up by PosoPoso/100 percent, e.g. PosoPoso 2200 gives 22%, so
                            ' Movplhr(4,0)=780 becomes 780*100/78 = 1000.
                            Movplhr(3, 0) = RoundNum(Movplhr(4, 0) * (100 / (100 - PosoPoso / 100)), 0)
                            Call FixTotal_Analyt2014(rsA, Movplhr, Totals, elef, RecsChk, ErgEpil)
                        End If
                        ' No finalisation here; the block after the loop handles the company's
                        ' last group.
                        If CompCode <> Trim(rsA.Fields(0).Value) And CompCode <> "" Then
                            Exit Do
                        End If
                        CompCode = Trim(rsA.Fields(0).Value)
                        OldXr = Microsoft.VisualBasic.Left(rsA.Fields(rsA.Fields.Count - 3).Value, 9)
                        OldKat = IIf(ErgEpil = 1, IIf(rsA.Fields(rsA.Fields.Count - 7).Value <= 2, 0, 4), rsA.Fields(rsA.Fields.Count - 7).Value)

                        If rsA.Fields(4).Value = 5 Then
                            KinKin.Ccode = rsA.Fields(0).Value
                            KinKin.Ecode = rsA.Fields(1).Value
                            KinKin.Ketos = rsA.Fields(2).Value
                            KinKin.Kmonth = rsA.Fields(3).Value
                            KinKin.Kapod = rsA.Fields(4).Value
                            Call Lbprog.LoadKinKin(KinKin, False, False, True, False, False, False, False, False)
                            Call Lbprog.CalcKinSums(KinKin)
                            Call SumOne_Analyt2014(KinKin, Movplhr, elef, RecsChk, ErgEpil)
                        End If
                        rsA.MoveNext()
                    Loop Until rsA.EOF
                    If Movplhr(1, 0) <> 0 Then
                        Movplhr(3, 0) = RoundNum(Movplhr(4, 0) * (100 / (100 - PosoPoso / 100)), 0)
                        Call FixTotal_Analyt2014(rsA, Movplhr, Totals, elef, RecsChk, ErgEpil)
                    End If
                    ' Company totals are written only when Totals(1) is non-zero.
                    If Totals(1) <> 0 Then Call WrtTotal_Analyt2014(rsA, Totals, Etos)
                    ' Later passes call the helpers with teliko True and RecsChk False instead of
                    ' the values used so far.
                    teliko = True
                    RecsChk = False
                    rsA.Bookmark = BkMark
                    CompCode = ""
                    OldXr = ""
                    OldKat = -1
                    ApoKin = False
                    ' Timi is passed to WrtErg_Analyt2014 and GetRestApod_Analyt2014 to tag the
                    ' records of each writing pass.
                    Timi = "01"
                    ' Third pass writes one record per group. And binds tighter than Or, so a
                    ' group is written when Movplhr(1,0)<>0, when Movplhr(1,1)<>0 under ErgEpil 2,
                    ' or when ApoKin is set.
                    Do
                        If (OldKat <> IIf(ErgEpil = 1, IIf(rsA.Fields(rsA.Fields.Count - 7).Value <= 2, 0, 4), rsA.Fields(rsA.Fields.Count - 7).Value) Or _
                              OldXr <> Microsoft.VisualBasic.Left(rsA.Fields(rsA.Fields.Count - 3).Value, 9)) And Not (OldXr = "") And Not (OldKat = -1) And (Movplhr(1, 0) <> 0 Or Movplhr(1, 1) <> 0 And ErgEpil = 2 Or ApoKin = True) Then
                            ' For ErgEpil 1, a non-zero elef is written by
                            ' WrtApalForErg_Analyt2014 before the group's plhr data is fetched.
                            If ErgEpil = 1 And elef <> 0 Then
                                Call WrtApalForErg_Analyt2014(rsA, elef)
                            End If
                            If ErgEpil = 1 Then
                                Call GetPlhr_Analyt2014(rsA, Movplhr, Mpon, Etos, teliko, PosoPoso)
                            End If
                            Call FixTotal_Analyt2014(rsA, Movplhr, Totals, elef, RecsChk, ErgEpil)
                            Call WrtErg_Analyt2014(rsA, Movplhr, Mpon, ErgEpil, elef, Timi)
                            ApoKin = False
                        End If
                        If CompCode <> Trim(rsA.Fields(0).Value) And CompCode <> "" Then
                            Exit Do
                        End If
                        CompCode = Trim(rsA.Fields(0).Value)
                        OldXr = Microsoft.VisualBasic.Left(rsA.Fields(rsA.Fields.Count - 3).Value, 9)
                        OldKat = IIf(ErgEpil = 1, IIf(rsA.Fields(rsA.Fields.Count - 7).Value <= 2, 0, 4), rsA.Fields(rsA.Fields.Count - 7).Value)
                        If rsA.Fields(2).Value <> 0 Then
                            KinKin.Ccode = rsA.Fields(0).Value
                            KinKin.Ecode = rsA.Fields(1).Value
                            KinKin.Ketos = rsA.Fields(2).Value
                            KinKin.Kmonth = rsA.Fields(3).Value
                            KinKin.Kapod = rsA.Fields(4).Value
                            Call Lbprog.LoadKinKin(KinKin, False, False, True, False, False, False, False, False)
                            Call Lbprog.CalcKinSums(KinKin)
                            ' Kapod 5 rows are not summed here; they add to elef the KepidAxia of
                            ' slots 0 to 4 whose KepFmy is 0.
                            If rsA.Fields(4).Value <> 5 Then
                                Call SumOne_Analyt2014(KinKin, Movplhr, elef, RecsChk, ErgEpil)
                            Else
                                For I = 0 To 4
                                    If KinKin.KepFmy(I) = 0 Then
                                        elef = elef + KinKin.KepidAxia(I)
                                    End If
                                Next I
                            End If
                        Else
                            ' A Union row with no Kins data still forces the group to be written.
                            ApoKin = True
                        End If
                        rsA.MoveNext()
                    Loop Until rsA.EOF
                    ' Flushes the company's last group under the same conditions as the break
                    ' test.
                    If Movplhr(1, 0) <> 0 Or Movplhr(1, 1) <> 0 And ErgEpil = 2 Or ApoKin = True Then
                        If ErgEpil = 1 And elef <> 0 Then
                            Call WrtApalForErg_Analyt2014(rsA, elef)
                        End If
                        If ErgEpil = 1 Then
                            Call GetPlhr_Analyt2014(rsA, Movplhr, Mpon, Etos, teliko, PosoPoso)
                        End If
                        Call FixTotal_Analyt2014(rsA, Movplhr, Totals, elef, RecsChk, ErgEpil)
                        Call WrtErg_Analyt2014(rsA, Movplhr, Mpon, ErgEpil, elef, Timi)
                    End If
                    ' Mpon is cleared so the "37" records start from zero.
                    Mpon(0) = 0
                    Mpon(1) = 0
                    Mpon(2) = 0
                    Mpon(3) = 0
                    Mpon(4) = 0
                    rsA.Bookmark = BkMark
                    CompCode = ""
                    OldXr = ""
                    OldKat = -1
                    ' Fourth pass: Kapod 5 rows again, grossed up and written per Eafm group under
                    ' Timi "37".
                    Timi = "37"
                    Do
                        If OldXr <> Microsoft.VisualBasic.Left(rsA.Fields(rsA.Fields.Count - 3).Value, 9) And OldXr <> "" And Movplhr(1, 0) <> 0 Then
                            Movplhr(3, 0) = RoundNum(Movplhr(4, 0) * (100 / (100 - PosoPoso / 100)), 0)
                            Call FixTotal_Analyt2014(rsA, Movplhr, Totals, elef, RecsChk, ErgEpil)
                            Call WrtErg_Analyt2014(rsA, Movplhr, Mpon, ErgEpil, elef, Timi)
                        End If
                        If CompCode <> Trim(rsA.Fields(0).Value) And CompCode <> "" Then
                            Exit Do
                        End If
                        CompCode = Trim(rsA.Fields(0).Value)
                        OldXr = Microsoft.VisualBasic.Left(rsA.Fields(rsA.Fields.Count - 3).Value, 9)
                        OldKat = IIf(ErgEpil = 1, IIf(rsA.Fields(rsA.Fields.Count - 7).Value <= 2, 0, 4), rsA.Fields(rsA.Fields.Count - 7).Value)

                        If rsA.Fields(4).Value = 5 Then
                            KinKin.Ccode = rsA.Fields(0).Value
                            KinKin.Ecode = rsA.Fields(1).Value
                            KinKin.Ketos = rsA.Fields(2).Value
                            KinKin.Kmonth = rsA.Fields(3).Value
                            KinKin.Kapod = rsA.Fields(4).Value
                            Call Lbprog.LoadKinKin(KinKin, False, False, True, False, False, False, False, False)
                            Call Lbprog.CalcKinSums(KinKin)
                            Call SumOne_Analyt2014(KinKin, Movplhr, elef, RecsChk, ErgEpil)
                        End If
                        rsA.MoveNext()
                    Loop Until rsA.EOF
                    If Movplhr(1, 0) <> 0 Then
                        Movplhr(3, 0) = RoundNum(Movplhr(4, 0) * (100 / (100 - PosoPoso / 100)), 0)
                        Call FixTotal_Analyt2014(rsA, Movplhr, Totals, elef, RecsChk, ErgEpil)
                        Call WrtErg_Analyt2014(rsA, Movplhr, Mpon, ErgEpil, elef, Timi)
                    End If
                    rsA.Bookmark = BkMark
                    CompCode = ""
                    OldXr = ""
                    OldKat = -1
                    ' Fifth pass loads no rows; it only finds Eafm breaks and, for ErgEpil 1,
                    ' calls GetRestApod_Analyt2014 with Timi "15".
                    Timi = "15"
                    Do
                        If OldXr <> Microsoft.VisualBasic.Left(rsA.Fields(rsA.Fields.Count - 3).Value, 9) And OldXr <> "" And ErgEpil = 1 Then
                            Call GetRestApod_Analyt2014(rsA, Movplhr, RecsChk, Mpon, Totals, Etos, elef, ErgEpil, Timi)
                        End If
                        If CompCode <> Trim(rsA.Fields(0).Value) And CompCode <> "" Then
                            Exit Do
                        End If
                        CompCode = Trim(rsA.Fields(0).Value)
                        OldXr = Microsoft.VisualBasic.Left(rsA.Fields(rsA.Fields.Count - 3).Value, 9)
                        OldKat = IIf(ErgEpil = 1, IIf(rsA.Fields(rsA.Fields.Count - 7).Value <= 2, 0, 4), rsA.Fields(rsA.Fields.Count - 7).Value)
                        rsA.MoveNext()
                    Loop Until rsA.EOF
                    If ErgEpil = 1 Then Call GetRestApod_Analyt2014(rsA, Movplhr, RecsChk, Mpon, Totals, Etos, elef, ErgEpil, Timi)
                    If WrtAuto And ErgEpil = 1 Then Call GetRstApod_Analyt2014(rsA, Movplhr, RecsChk, Totals, Etos, elef, ErgEpil, Timi)
                    ' File 1 is closed before archiving so 7za reads the complete file.
                    FileClose(1)

                    ' Paths are quoted so spaces survive. Shell waits for 7za to finish
                    ' before Transfer_Analyt2014 uses the archive.
                    Shell("""" & My.Application.Info.DirectoryPath & "\7za"" a """ & FlExtName & ".zip"" """ & FlExtName & """", AppWinStyle.Hide, True)
                    Call Transfer_Analyt2014()
                Else
                    ' This exits the company loop entirely; cleanup at ex still runs.
                    GoTo ex
                End If
            Loop Until rsA.EOF
        Else
            Call ErrMess(18, "", "", 0)
        End If
        GoTo ex
hditer:
        ' Error 71 is disk not ready. A Retry answer's Resume repeats the failing statement.
        If Err.Number = 71 Then
            ' Cancel falls through to ex, which closes the file and recordset.
            If MsgBox("Το Drive δεν είναι έτοιμο.", MsgBoxStyle.RetryCancel + MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ") = MsgBoxResult.Retry Then
                Resume
            End If
        Else
            MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        End If
ex:
        ' Runs on success and error paths alike, so file number 1 is never left open.
        FileClose(1)
        ' ADO raises an error when Close is called on a closed recordset, so the state is checked
        ' first.
        If rsA.State <> ADODB.ObjectStateEnum.adStateClosed Then rsA.Close()
        rsA = Nothing
        On Error GoTo 0
    End Sub

End Module
