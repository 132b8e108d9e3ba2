' Builds, for each selected company, one yearly per-employee file from the payroll rows of year
' Etos, compresses it with 7za and passes it to Transfer_Analyt2012. A single static recordset,
' sorted by company, Eafm and employee code, is read several times per company. The company's
' first row is bookmarked, and each pass rewinds to it and stops at the first row of the next
' company, where the outer loop continues. The first pass builds company totals; later passes
' write employee records under the codes "10", "33", "17" and "19" through the _Analyt2012
' helpers, which share ArrAtom, Arr, ArrCalc, Taxis and the module-level Or* buffers.
Imports ADODB

Partial Module LbEktyp
    ''' <summary>
    ''' Acomp and Ecomp bound a company-code range, and Mcomp is a Like mask where ten asterisks
    ''' mean no mask. A non-empty EpilComp replaces all three with a list of 10-character codes.
    ''' ErgEpil 1, 2 or 3 selects EypalOrom&lt;=2, =3 or =4 and ProsFor Ctype 0, 1 or 2; any other
    ''' value leaves Sql empty.
    ''' </summary>
    Public Sub WrtAnalyt2012(ByVal Acomp As String, ByVal Ecomp As String, ByVal Mcomp As String, ByVal Etos As Short, ByVal Oikodom As Boolean, ByVal EpilComp As String, ByVal WrtAuto As Boolean, ByVal ErgEpil As Byte)
        Dim KinKin As New Kinrec
        Dim Sqlx As New ADODB.Recordset
        Dim Bookmark As Object
        Dim CalcBook As Object
        Dim Sql As String
        Dim Eafm As String
        Dim OneTime, OneTot, TotDone As Boolean
        Dim Arr(5) As Integer
        Dim ArrAtom(5, 1) As Integer
        Dim KiriosEisrov(2) As Integer
        Dim Plhroma As String
        Dim Taxis As Integer
        Dim KWDIK As Byte
        Dim ArrCalc(4) As Integer
        Dim PostMin As Integer
        On Error GoTo WrtErr
        KinKin.Initialize()
        FixOria(Acomp, Ecomp, Mcomp, 10)
        ' PostMin and KiriosEisrov come from LoadParams for the year and are only passed on below,
        ' except that PostMin is also used in the gross-up of the "33" pass.
        LoadParams(Etos, PostMin, KiriosEisrov)
        Select Case ErgEpil
            Case 1
                ' The select list has 24 columns, and later code reads the tail by offset from
                ' Fields.Count (Count-3 Eafm, Count-8 Cmon, Count-16/17 CtaxisPass/CtaxisCode,
                ' Count-18 Dats, Count-19 Arth), so columns may only be added before Arth or the
                ' offsets shift.
                Sql = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod,(Select Darth From ProsFor Where Company.Ccode=ProsFor.Ccode And ProsFor.Cetos=" & CStr(Etos) & " And ProsFor.Ctype=0) As Arth," & _
                    "(Select Ddats From ProsFor Where Company.Ccode=ProsFor.Ccode And ProsFor.Cetos=" & CStr(Etos) & " And ProsFor.Ctype=0) As Dats," & _
                    "Company.CtaxisCode,Company.CtaxisPass,Company.Cepon,Company.Cpateras,Company.CafmTayf,Company.CeidComp,Company.Codos,Company.Cpolh,Company.Ctk,Company.Cmon,Ergaz.EypalOrom,Ergaz.Eepon,Ergaz.Eonoma,Ergaz.EonomPat," & _
                    "Ergaz.Eafm,Ergaz.Etekna,Ergaz.Eamk From ((Kins Inner Join KinsIst On (Kins.Ccode=KinsIst.Ccode And Kins.Ecode=KinsIst.Ecode And Kins.Ketos=KinsIst.Ietos And Kins.Kmonth=KinsIst.Imonth And Kins.Kapod=KinsIst.Iapod))" & _
                    " Inner Join Ergaz On (Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode)) Inner Join Company On Kins.Ccode=Company.Ccode Where Ergaz.EypalOrom<=2 And Ergaz.Efmy=1 And Kins.Ketos=" & CStr(Etos) & IIf(Oikodom = False, " And Ergaz.Eoikodom=0", "")
            ' Same column count and order as case 1, with EapodType in the EypalOrom slot, so the
            ' tail offsets still hold.
            Case 2
                '----Agrotes
                Sql = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod,(Select Darth From ProsFor Where Company.Ccode=ProsFor.Ccode And ProsFor.Cetos=" & CStr(Etos) & " And ProsFor.Ctype=1) As Arth," & _
                    "(Select Ddats From ProsFor Where Company.Ccode=ProsFor.Ccode And ProsFor.Cetos=" & CStr(Etos) & " And ProsFor.Ctype=1) As Dats," & _
                    "Company.CtaxisCode,Company.CtaxisPass,Company.Cepon,Company.Cpateras,Company.CafmTayf,Company.CeidComp,Company.Codos,Company.Cpolh,Company.Ctk,Company.Cmon,Ergaz.EapodType,Ergaz.Eepon,Ergaz.Eonoma,Ergaz.EonomPat," & _
                    "Ergaz.Eafm,Ergaz.Etekna,Ergaz.Eamk From ((Kins Inner Join KinsIst On (Kins.Ccode=KinsIst.Ccode And Kins.Ecode=KinsIst.Ecode And Kins.Ketos=KinsIst.Ietos And Kins.Kmonth=KinsIst.Imonth And Kins.Kapod=KinsIst.Iapod))" & _
                    " Inner Join Ergaz On (Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode)) Inner Join Company On Kins.Ccode=Company.Ccode Where Ergaz.EypalOrom=3 And Ergaz.Efmy=1 And Kins.Ketos=" & CStr(Etos) & IIf(Oikodom = False, " And Ergaz.Eoikodom=0", "")
                '----Geores
            Case 3
                ' Same layout again, selecting EypalOrom=4 and the ProsFor row with Ctype=2.
                Sql = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod,(Select Darth From ProsFor Where Company.Ccode=ProsFor.Ccode And ProsFor.Cetos=" & CStr(Etos) & " And ProsFor.Ctype=2) As Arth," & _
                    "(Select Ddats From ProsFor Where Company.Ccode=ProsFor.Ccode And ProsFor.Cetos=" & CStr(Etos) & " And ProsFor.Ctype=2) As Dats," & _
                    "Company.CtaxisCode,Company.CtaxisPass,Company.Cepon,Company.Cpateras,Company.CafmTayf,Company.CeidComp,Company.Codos,Company.Cpolh,Company.Ctk,Company.Cmon,Ergaz.Eapodtype,Ergaz.Eepon,Ergaz.Eonoma,Ergaz.EonomPat," & _
                    "Ergaz.Eafm,Ergaz.Etekna,Ergaz.Eamk From ((Kins Inner Join KinsIst On (Kins.Ccode=KinsIst.Ccode And Kins.Ecode=KinsIst.Ecode And Kins.Ketos=KinsIst.Ietos And Kins.Kmonth=KinsIst.Imonth And Kins.Kapod=KinsIst.Iapod))" & _
                    " Inner Join Ergaz On (Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode)) Inner Join Company On Kins.Ccode=Company.Ccode Where Ergaz.EypalOrom=4 And Ergaz.Efmy=1 And Kins.Ketos=" & CStr(Etos) & IIf(Oikodom = False, " And Ergaz.Eoikodom=0", "")
        End Select
        If EpilComp = "" Then
            ' The range clause is added only when a bound is given or Mcomp is a real mask; empty
            ' bounds with an all-asterisk mask leave every company selected.
            If Acomp <> "" Or Ecomp <> "" Or (Mcomp <> "" And Mcomp <> New String("*"c, 10)) Then
                ' Single quotes are doubled so that a code containing an apostrophe stays inside
                ' its SQL literal.
                Sql = Sql & " And Kins.Ccode>='" & Replace(Trim(Acomp), "'", "''") & "' And Kins.Ccode<='" & Replace(Trim(Ecomp), "'", "''") & "'"
                If Mcomp <> "" And Mcomp <> New String("*"c, 10) Then Sql &= " And Kins.Ccode Like '" & Replace(Trim(Mcomp), "'", "''") & "'"
            End If
        Else
            ' EpilComp is consumed 10 characters at a time, so its length is expected to be a
            ' multiple of 10. For example, 20 characters give two Ccode tests joined by Or.
            Sql = Sql & " And ("
            Do While EpilComp <> ""
                Sql = Sql & "Ergaz.Ccode='" & Replace(Trim(Mid(EpilComp, 1, 10)), "'", "''") & "' Or "
                EpilComp = Right(EpilComp, Len(EpilComp) - 10)
            Loop
            ' Drops the trailing " Or " (4 characters) left by the last iteration and closes the
            ' parenthesis.
            Sql = Left(Sql, Len(Sql) - 4) & ")"
        End If
        ' The loops below detect employee and company changes by comparing each row with the
        ' previous one, so this ordering is required. It keeps all rows of one Eafm together
        ' within a company.
        Sql = Sql & " Order By Kins.Ccode,Ergaz.Eafm,Kins.Ecode"
        TotDone = False
        ' The static cursor provides RecordCount and lets Bookmark rewind the same company several
        ' times.
        Sqlx.Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If Sqlx.RecordCount > 0 Then
            Sqlx.MoveFirst()
            Do
                ' Per-company reset. One 0..11 loop covers the 12-slot Or* arrays, and the guards
                ' keep the 6-row and 3-row arrays within their bounds.
                OrMon = 0
                Taxis = 0
                For I = 0 To 11
                    If I <= 5 Then
                        ArrAtom(I, 0) = 0
                        ArrAtom(I, 1) = 0
                        Arr(I) = 0
                    End If
                    If I <= 2 Then
                        OrSum(I, 0) = 0 : OrSum(I, 1) = 0
                        OrSum(I, 2) = 0 : OrSum(I, 3) = 0
                        OrSum(I, 4) = 0 : OrSum(I, 5) = 0
                        OrSum(I, 6) = 0 : OrSum(I, 7) = 0
                    End If
                    OrDim(I, 0) = 0 : OrDim(I, 1) = 0
                    OrDim(I, 2) = 0 : OrDim(I, 3) = 0
                    OrDim(I, 4) = 0
                    OrDimNo(I) = "" : OrDimDate(I) = ""
                Next I
                CompCode = ""
                Eafm = ""
                OneTot = True
                ' Marks the company's first row so that each later pass can restart from it.
                If Sqlx.EOF = False Then Bookmark = Sqlx.Bookmark
                FlExtName = "C:\JL10"
                ' If GetFile returns False for this company, the jump to WrtEnd ends the whole
                ' run, and companies later in the recordset are not processed.
                If Lbmodule.GetFile(Sqlx.Fields(0).Value, "") = True Then
                    ' The output stays open as file number 1 through all passes of this company
                    ' and is closed before zipping.
                    FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)

                    Do
                        ' An employee boundary is a change of the 9-character Eafm prefix or of
                        ' company. Eafm is empty on the first row, so nothing is flushed before
                        ' any data has been summed.
                        If (Eafm <> Left(Sqlx.Fields(Sqlx.Fields.Count - 3).Value, 9) Or CompCode <> Trim(Sqlx.Fields(0).Value)) And Eafm <> "" Then
                            OneTime = True
                            If ErgEpil = 1 Then Call GetPlhr_Analyt2012(Sqlx, ArrAtom, ArrCalc, CShort(Etos), TotDone, PostMin, CalcBook)
                            Call FixTotal_Analyt2012(Sqlx, ArrAtom, Arr, OneTot, OneTime, KWDIK, Taxis, KiriosEisrov, PostMin, ErgEpil)
                        End If
                        ' On a company change the last employee is flushed and the company total
                        ' is written only when Arr(1) is non-zero. The exit leaves the cursor on
                        ' the next company's first row.
                        If CompCode <> Trim(Sqlx.Fields(0).Value) And CompCode <> "" Then
                            OneTime = True
                            Call FixTotal_Analyt2012(Sqlx, ArrAtom, Arr, OneTot, OneTime, KWDIK, Taxis, KiriosEisrov, PostMin, ErgEpil)
                            If Arr(1) <> 0 Then Call WrtTotal_Analyt2012(Sqlx, Arr, Etos)
                            Exit Do
                        End If
                        CompCode = Trim(Sqlx.Fields(0).Value)
                        Eafm = Left(Sqlx.Fields(Sqlx.Fields.Count - 3).Value, 9)
                        ' The tax-service credentials and month come from the Company columns and
                        ' are refreshed on every row.
                        TaxisCode = Trim(Sqlx.Fields(Sqlx.Fields.Count - 17).Value)
                        TaxisPass = Trim(Sqlx.Fields(Sqlx.Fields.Count - 16).Value)
                        OrMon = Sqlx.Fields(Sqlx.Fields.Count - 8).Value

                        ' Arth holds 12 slots of 12 characters and Dats holds 12 slots of 8
                        ' characters as DDMMYYYY. For I=2, chars 25-36 of Arth and chars 17-24 of
                        ' Dats, e.g. "05032012", become "05/03/2012". A date is built only for a
                        ' non-blank number.
                        If IsDBNull(Sqlx.Fields(Sqlx.Fields.Count - 18).Value) = False Then
                            For I = 0 To 11
                                OrDimNo(I) = Mid$(Sqlx.Fields(Sqlx.Fields.Count - 19).Value, I * 12 + 1, 12)
                                If Trim(OrDimNo(I)) <> "" Then OrDimDate(I) = Mid$(Sqlx.Fields(Sqlx.Fields.Count - 18).Value, I * 8 + 1, 2) & "/" & Mid$(Sqlx.Fields(Sqlx.Fields.Count - 18).Value, I * 8 + 3, 2) & "/" & Mid$(Sqlx.Fields(Sqlx.Fields.Count - 18).Value, I * 8 + 5, 4)
                            Next
                        End If
                        ' Rows with Kapod 5 are left out of the totals pass; they are handled in
                        ' the "33" pass and added to Taxis in the "10" pass.
                        If Sqlx.Fields(4).Value <> 5 Then
                            KinKin.Ccode = Sqlx.Fields(0).Value
                            KinKin.Ecode = Sqlx.Fields(1).Value
                            KinKin.Ketos = Sqlx.Fields(2).Value
                            KinKin.Kmonth = Sqlx.Fields(3).Value
                            KinKin.Kapod = Sqlx.Fields(4).Value

                            Call LoadKinKin(KinKin, False, False, True, False, False, False, False, False)
                            Call CalcKinSums(KinKin)
                            Call SumOne_Analyt2012(Sqlx, Taxis, KinKin, ArrAtom, OneTot, Arr, ErgEpil)
                        End If
                        Sqlx.MoveNext()
                    Loop Until Sqlx.EOF

                    ' Reaching EOF means the last company had no following row to trigger its
                    ' flush, so the final employee and company total are written here.
                    If Sqlx.EOF = True Then
                        OneTime = True
                        If ErgEpil = 1 Then Call GetPlhr_Analyt2012(Sqlx, ArrAtom, ArrCalc, CShort(Etos), TotDone, PostMin, CalcBook)
                        Call FixTotal_Analyt2012(Sqlx, ArrAtom, Arr, OneTot, OneTime, KWDIK, Taxis, KiriosEisrov, PostMin, ErgEpil)
                        If Arr(1) <> 0 Then Call WrtTotal_Analyt2012(Sqlx, Arr, Etos)
                    End If

                    ' TotDone tells the later GetPlhr_Analyt2012 calls that the totals pass has
                    ' finished.
                    TotDone = True
                    Sqlx.Bookmark = Bookmark
                    CompCode = ""
                    Eafm = ""
                    OneTot = False
                    Plhroma = "10"
                    Do
                        ' And binds tighter than Or, so this reads ArrAtom(1,0)<>0 Or
                        ' (ArrAtom(1,1)<>0 And ErgEpil=2). An employee with a zero first column is
                        ' written only in category 2.
                        If Eafm <> Left(Sqlx.Fields(Sqlx.Fields.Count - 3).Value, 9) And Eafm <> "" And (ArrAtom(1, 0) <> 0 Or ArrAtom(1, 1) <> 0 And ErgEpil = 2) Then
                            If ErgEpil = 1 And Taxis <> 0 Then Call WrtApalForErg_Analyt2012(Sqlx, Taxis)
                            OneTime = False
                            If ErgEpil = 1 Then Call GetPlhr_Analyt2012(Sqlx, ArrAtom, ArrCalc, CShort(Etos), TotDone, PostMin, CalcBook)
                            Call FixTotal_Analyt2012(Sqlx, ArrAtom, Arr, OneTot, OneTime, KWDIK, Taxis, KiriosEisrov, PostMin, ErgEpil)
                            Call WrtErg_Analyt2012(Sqlx, Taxis, Plhroma, ArrAtom, ArrCalc, ErgEpil)
                        End If
                        If CompCode <> Trim(Sqlx.Fields(0).Value) And CompCode <> "" Then Exit Do
                        CompCode = Trim(Sqlx.Fields(0).Value)
                        Eafm = Left(Sqlx.Fields(Sqlx.Fields.Count - 3).Value, 9)
                        KinKin.Ccode = Sqlx.Fields(0).Value
                        KinKin.Ecode = Sqlx.Fields(1).Value
                        KinKin.Ketos = Sqlx.Fields(2).Value
                        KinKin.Kmonth = Sqlx.Fields(3).Value
                        KinKin.Kapod = Sqlx.Fields(4).Value
                        Call LoadKinKin(KinKin, False, False, True, False, False, False, False, False)
                        Call CalcKinSums(KinKin)
                        ' Unlike the first pass, every row is loaded here. Kapod 5 rows add to
                        ' Taxis only the KepidAxia amounts whose KepFmy flag is 0.
                        If Sqlx.Fields(4).Value <> 5 Then
                            Call SumOne_Analyt2012(Sqlx, Taxis, KinKin, ArrAtom, OneTot, Arr, ErgEpil)
                        Else
                            For I = 0 To 4
                                If KinKin.KepFmy(I) = 0 Then Taxis += KinKin.KepidAxia(I)
                            Next
                        End If
                        Sqlx.MoveNext()
                    Loop Until Sqlx.EOF
                    ' Flushes the company's last employee, which has no following boundary row
                    ' within this pass.
                    If ArrAtom(1, 0) <> 0 Or ArrAtom(1, 1) <> 0 And ErgEpil = 2 Then
                        If ErgEpil = 1 And Taxis <> 0 Then Call WrtApalForErg_Analyt2012(Sqlx, Taxis)
                        OneTime = False
                        If ErgEpil = 1 Then Call GetPlhr_Analyt2012(Sqlx, ArrAtom, ArrCalc, CShort(Etos), TotDone, PostMin, CalcBook)
                        Call FixTotal_Analyt2012(Sqlx, ArrAtom, Arr, OneTot, OneTime, KWDIK, Taxis, KiriosEisrov, PostMin, ErgEpil)
                        Call WrtErg_Analyt2012(Sqlx, Taxis, Plhroma, ArrAtom, ArrCalc, ErgEpil)
                    End If
                    'proximetaforis
                    'ayjhsh katholikou eisorimatos 33
                    ArrCalc(0) = 0 : ArrCalc(1) = 0 : ArrCalc(2) = 0 : ArrCalc(3) = 0 : ArrCalc(4) = 0
                    Sqlx.Bookmark = Bookmark
                    CompCode = ""
                    Eafm = ""
                    OneTot = False
                    Plhroma = "33"
                    Do
                        If Eafm <> Left(Sqlx.Fields(Sqlx.Fields.Count - 3).Value, 9) And Eafm <> "" And (ArrAtom(1, 0) <> 0) Then
                            ' Grosses ArrAtom(4,0) up by a rate of PostMin/100 percent. For
                            ' example, PostMin=1000 gives 10, so 100/(100-10) is about 1.1111, and
                            ' 9000 becomes 10000 after rounding.
                            ArrAtom(3, 0) = RoundNum(ArrAtom(4, 0) * (100 / (100 - (PostMin / 100))), 0)
                            OneTime = False
                            Call FixTotal_Analyt2012(Sqlx, ArrAtom, Arr, OneTot, OneTime, KWDIK, Taxis, KiriosEisrov, PostMin, ErgEpil)
                            Call WrtErg_Analyt2012(Sqlx, Taxis, Plhroma, ArrAtom, ArrCalc, ErgEpil)
                        End If
                        If CompCode <> Trim(Sqlx.Fields(0).Value) And CompCode <> "" Then Exit Do
                        CompCode = Trim(Sqlx.Fields(0).Value)
                        Eafm = Left(Sqlx.Fields(Sqlx.Fields.Count - 3).Value, 9)
                        ' Only Kapod 5 rows contribute to the "33" records.
                        If Sqlx.Fields(4).Value = 5 Then
                            KinKin.Ccode = Sqlx.Fields(0).Value
                            KinKin.Ecode = Sqlx.Fields(1).Value
                            KinKin.Ketos = Sqlx.Fields(2).Value
                            KinKin.Kmonth = Sqlx.Fields(3).Value
                            KinKin.Kapod = Sqlx.Fields(4).Value
                            Call LoadKinKin(KinKin, False, False, True, False, False, False, False, False)
                            Call CalcKinSums(KinKin)
                            Call SumOne_Analyt2012(Sqlx, Taxis, KinKin, ArrAtom, OneTot, Arr, ErgEpil)
                        End If
                        Sqlx.MoveNext()
                    Loop Until Sqlx.EOF
                    ' Same gross-up and flush for the last employee of the company.
                    If ArrAtom(1, 0) <> 0 Then
                        ArrAtom(3, 0) = RoundNum(ArrAtom(4, 0) * (100 / (100 - (PostMin / 100))), 0)
                        OneTime = False
                        Call FixTotal_Analyt2012(Sqlx, ArrAtom, Arr, OneTot, OneTime, KWDIK, Taxis, KiriosEisrov, PostMin, ErgEpil)
                        Call WrtErg_Analyt2012(Sqlx, Taxis, Plhroma, ArrAtom, ArrCalc, ErgEpil)
                    End If
                    'kyriakwn
                    Sqlx.Bookmark = Bookmark
                    CompCode = ""
                    Eafm = ""
                    OneTot = False
                    OneTime = False
                    Plhroma = "17"
                    Do
                        ' This pass only finds employee boundaries. GetAuto_Analyt2012 does the
                        ' work and runs only for category 1.
                        If Eafm <> Left(Sqlx.Fields(Sqlx.Fields.Count - 3).Value, 9) And Eafm <> "" And ErgEpil = 1 Then Call GetAuto_Analyt2012(Sqlx, Plhroma, ArrAtom, Arr, OneTot, OneTime, KWDIK, Taxis, KiriosEisrov, PostMin, CShort(Etos), ArrCalc, ErgEpil)
                        If CompCode <> Trim(Sqlx.Fields(0).Value) And CompCode <> "" Then Exit Do
                        CompCode = Trim(Sqlx.Fields(0).Value)
                        Eafm = Left(Sqlx.Fields(Sqlx.Fields.Count - 3).Value, 9)
                        Sqlx.MoveNext()
                    Loop Until Sqlx.EOF
                    ' Called once more for the last employee, since no following boundary row
                    ' exists in the pass.
                    If ErgEpil = 1 Then Call GetAuto_Analyt2012(Sqlx, Plhroma, ArrAtom, Arr, OneTot, OneTime, KWDIK, Taxis, KiriosEisrov, PostMin, CShort(Etos), ArrCalc, ErgEpil)
                    ' The GetRst step runs only when WrtAuto is set and the category is 1.
                    If WrtAuto = True And ErgEpil = 1 Then Call GetRstAuto_Analyt2012(Sqlx, ArrAtom, Plhroma, CShort(Etos))
                    'misthwsh kat oikon
                    Sqlx.Bookmark = Bookmark
                    CompCode = ""
                    Eafm = ""
                    OneTot = False
                    OneTime = False
                    Plhroma = "19"
                    Do
                        ' Unlike the "17" pass, GetRent_Analyt2012 is called in every category.
                        ' Only the follow-up GetRstRent step is limited to category 1.
                        If Eafm <> Left(Sqlx.Fields(Sqlx.Fields.Count - 3).Value, 9) And Eafm <> "" Then Call GetRent_Analyt2012(Sqlx, Plhroma, ArrAtom, Arr, OneTot, OneTime, KWDIK, Taxis, KiriosEisrov, PostMin, CShort(Etos), ArrCalc, ErgEpil)
                        If CompCode <> Trim(Sqlx.Fields(0).Value) And CompCode <> "" Then Exit Do
                        CompCode = Trim(Sqlx.Fields(0).Value)
                        Eafm = Left(Sqlx.Fields(Sqlx.Fields.Count - 3).Value, 9)
                        Sqlx.MoveNext()
                    Loop Until Sqlx.EOF
                    ' Final call for the company's last employee.
                    Call GetRent_Analyt2012(Sqlx, Plhroma, ArrAtom, Arr, OneTot, OneTime, KWDIK, Taxis, KiriosEisrov, PostMin, CShort(Etos), ArrCalc, ErgEpil)
                    If WrtAuto = True And ErgEpil = 1 Then Call GetRstRent_Analyt2012(Sqlx, ArrAtom, Plhroma, CShort(Etos))

                    ' The file is closed before the archive is built, so that 7za reads the
                    ' finished output. The archive is FlExtName with ".zip" appended.
                    FileClose(1)
                    ' Shell waits for 7za to finish before the submission step runs.
                    Shell("""" & My.Application.Info.DirectoryPath & "\7za"" a """ & FlExtName & ".zip"" """ & FlExtName & """", AppWinStyle.Hide, True)
                    Call Transfer_Analyt2012()
                Else
                    ' Leaves the outer loop, so no further companies are processed.
                    GoTo WrtEnd
                End If
            Loop Until Sqlx.EOF
        Else
            ' No rows matched the year, category and company filters.
            ErrMess(18, "", "", 0)
        End If
        GoTo WrtEnd
WrtErr:
        ' Error 71 offers a retry, and Resume re-runs the failing statement. Cancel or any other
        ' error falls through to the cleanup below.
        If Err.Number = 71 Then
            If MsgBox("Το Drive δεν είναι έτοιμο.", MsgBoxStyle.RetryCancel Or MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ") = MsgBoxResult.Retry Then Resume
        Else
            MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        End If
WrtEnd:
        ' Cleanup runs on every exit path. File 1 is closed, and the recordset is closed only if
        ' it is still open.
        FileClose(1)
        If Sqlx.State <> ADODB.ObjectStateEnum.adStateClosed Then Sqlx.Close()
        Sqlx = Nothing
        On Error GoTo 0
    End Sub
End Module
