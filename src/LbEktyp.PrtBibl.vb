' Prints a leave book for one year. A query gathers leave-related pay movements, each joined to
' its employee, company, branch and status rows, narrowed by month range and optional company,
' employee and branch filters, and sorted so rows arrive grouped. One pass over the recordset
' loads each movement into TmpRec(0). It prints a header when the company or branch changes, one
' summary line per new employee, and one detail line per movement with amounts prorated against
' carried-over balances. Running totals in TotSum are flushed through PrtSum_Bibl at each group
' break and at the end, then titles are fixed and the pages are shown.
Imports ADODB
Partial Module LbEktyp

    ''' <summary>
    ''' In each A/E/M triple, A is the lower bound, E the upper bound and M a Like mask, for
    ''' company, employee or branch codes. Mon1..Mon2 are the months of year Etos, SqlStr is an
    ''' extra condition ANDed on, EidSkop keeps only rows with IadEidSk=1, and PrtNoAd is passed
    ''' through to PrtSum_Bibl.
    ''' </summary>
    Public Sub PrtBibl(ByVal Acomp As String, ByVal Ecomp As String, ByVal Mcomp As String, ByVal Aerg As String, ByVal Eerg As String, ByVal Merg As String, ByVal Aypo As String, ByVal Eypo As String, ByVal Mypo As String, ByVal Etos As Short, ByVal Mon1 As Byte, ByVal Mon2 As Byte, ByVal SqlStr As String, ByVal PrtNoAd As Boolean, ByVal EidSkop As Boolean)
        Dim ErgSQL As String
        Dim Kol, Grm As Integer
        Dim SkipPg As Boolean
        Dim PrtLine As String
        Dim PrtObj As New Lbprint
        ' TmpRec(0) holds the current movement. TmpRec(1) is rebuilt per employee as a December
        ' kind-6 record for CalcDays. All three reach PrtSum_Bibl as one array.
        Dim TmpRec(2) As Lbprog.Kinrec
        Dim KinRs As New Recordset
        Dim EtosSum As Short
        Dim KnfseiErg, MhnesErg As Integer
        Dim ErgCompCode, ErgEcode, ErgTspXrCode As String
        Dim ErgYpo As String
        ' Index 0 sums non-allowance pay, 1 allowance pay (kind 3), 2 deductions and 3 amounts
        ' paid; a nonzero TotSum(3) is what triggers printing a group sum.
        Dim TotSum(0 To 3) As Integer
        Dim PageNum As Integer
        Dim ErgDays As Integer
        Dim Ekfolio As Short
        ' Year for which LoadDtComp last loaded company data, so a reload happens only when a
        ' row's year differs from it.
        Dim Apov As Short
        Dim AdDays As Short
        Dim ProhDays(1) As Integer
        Dim ErgRs As New Recordset
        Dim ErgSerial, ErgSerialMdiff As String
        Dim AdApod, AdKrat, AdPlhr As Long
        ' Index 0 holds balances for year Etos and index 1 for Etos+1, filled by GetPrevYpolEaAd;
        ' the day balances are in thousandths of a day and are used up as an employee's rows are
        ' printed.
        Dim ErgPrEtChng(1) As Long
        Dim ErgPrYpoSk(1) As Long
        Dim ErgPrYpoYarg(1) As Long
        Dim ErgPrMhnYarg(1) As Long
        TmpRec(0).Initialize()
        TmpRec(1).Initialize()
        TmpRec(2).Initialize()

        Apov = Etos

        ErgEcode = ""
        ErgCompCode = ""
        ErgYpo = ""
        TotSum(0) = 0
        TotSum(1) = 0
        TotSum(2) = 0
        TotSum(3) = 0

        Ekfolio = 0

        ' The handler shows the error and resumes at the next statement, so a failing step leaves
        ' its variables as they were and the report carries on.
        On Error GoTo Err_PrtBibl

        ' Code reads the trailing columns by offset from Fields.Count: -11 Eidik, -10 Ccode, -9
        ' Ecode, -8 Ketos, -7 Kmonth, -6 Kapod, -5 Kypo, -4 Cepon, -3 Ceidcomp, -2 Yaddr, -1
        ' Ycity. Adding or reordering any of them shifts every such read. Ergaz.* columns are read
        ' by absolute index, so their order matters too.
        ErgSQL = "Select Ergaz.*,(Select Cline From Codes Where Ccode='01' + Ergaz.Eeidik) As Eidik,"
        ErgSQL = ErgSQL & "Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod,Kins.Kypo,Company.Cepon,Company.Ceidcomp,"
        ErgSQL = ErgSQL & "Ypo.Yaddr,Ypo.Ycity "
        ErgSQL = ErgSQL & "From (((Kins Inner Join Ergaz On Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode) "
        ErgSQL = ErgSQL & "Inner Join Company On Kins.Ccode=Company.Ccode) "
        ErgSQL = ErgSQL & "Inner Join Ypo On Kins.Ccode=Ypo.Ccode And Kins.Kypo=Ypo.Ycode) "
        ErgSQL = ErgSQL & "Inner Join KinsIst On Kins.Ccode=KinsIst.Ccode And Kins.Ecode=KinsIst.Ecode And "
        ErgSQL = ErgSQL & "Kins.Ketos=KinsIst.Ietos And Kins.Kmonth=KinsIst.Imonth And Kins.Kapod=KinsIst.Iapod "
        ' Only movement kinds 3, 4, 6 and 7 are fetched, the same four the label Select Case below
        ' handles.
        ErgSQL = ErgSQL & "Where Ergaz.Eoikodom=0 And Ergaz.EypalOrom<=2 And Kins.Kapod In (3,4,6,7) And "
        ErgSQL = ErgSQL & "((Kins.Ketos=" & Etos & " And Kins.Kmonth>=" & Mon1 & " And Kins.Kmonth<=" & Mon2 & ")"
        ' When the range ends in December and the year passes the check, months 1–3 of the
        ' following year are also fetched. Those rows have Ketos > Etos and are paid only against
        ' the Etos+1 balances.
        If Mon2 = 12 And Etos >= 2021 Then ErgSQL = ErgSQL & " Or (Kins.Ketos=" & Etos + 1 & " And Kins.Kmonth<=3)"
        ErgSQL = ErgSQL & ")"
        If EidSkop Then ErgSQL = ErgSQL & " And IadEidSk=1"
        ' Employee and branch filters sit inside this block, so they apply only when some company
        ' field is non-blank. Every literal has single quotes doubled before being embedded.
        If Trim(Acomp) <> "" Or Trim(Ecomp) <> "" Or Trim(Mcomp) <> "" Then
            ErgSQL = ErgSQL & " And Kins.Ccode>='" & Replace(Acomp, "'", "''") & "' And Kins.Ccode<='" & Replace(Ecomp, "'", "''") & "'"
            ' A mask of ten asterisks means no Like filter; the branch mask below uses four.
            If Mcomp <> New String("*", 10) Then ErgSQL = ErgSQL & " And Kins.Ccode Like '" & Replace(Mcomp, "'", "''") & "'"
            If Aerg <> "" Or Eerg <> "" Or (Merg <> "" And Merg <> New String("*", 10)) Then
                ErgSQL = ErgSQL & " And Kins.Ecode>='" & Replace(Trim(Aerg), "'", "''") & "' And Kins.Ecode<='" & Replace(Trim(Eerg), "'", "''") & "'"
                If (Merg <> "" And Merg <> New String("*", 10)) Then
                    ErgSQL = ErgSQL & " And Kins.Ecode Like '" & Replace(Trim(Merg), "'", "''") & "'"
                End If
            End If
            If Trim(Aypo) <> "" Or Trim(Eypo) <> "" Or Trim(Mypo) <> "" Then
                ErgSQL = ErgSQL & " And Kins.Kypo>='" & Replace(Aypo, "'", "''") & "' And Kins.Kypo<='" & Replace(Eypo, "'", "''") & "'"
                If Mypo <> New String("*", 4) Then ErgSQL = ErgSQL & " And Kins.Kypo Like '" & Replace(Mypo, "'", "''") & "'"
            End If

        End If
        ' SqlStr is appended verbatim as a further AND condition.
        If SqlStr <> "" Then
            ErgSQL = ErgSQL & " And " & SqlStr
        End If
        ' This sort puts all of a company's, branch's and employee's rows next to each other. The
        ' group-break tests compare each row only with the previous one, so they depend on it.
        ErgSQL = ErgSQL & " Order By Kins.Ccode,Kins.Kypo,Ergaz.Eepon,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod"

        ' A static cursor gives a real RecordCount for the empty check; a forward-only cursor
        ' reports -1.
        KinRs.Open(ErgSQL, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
        If KinRs.RecordCount > 0 Then
            PrtObj.MdiParent = Main
            PrtObj.Show()
            PrtObj.InitTitles("LbCompDt  YpoDt     ErgDt     KinDt", "Εταιρεία  Υποκ/μα   Εργ/μενος Κιν.Μισθ.")
            KinRs.MoveFirst()
            Do
                ' ErgSerial is the key passed with each detail line. It is made of fixed-width
                ' tiers: company code padded to 47, company+branch padded to 47, company+employee
                ' padded to 47, then year, two-digit month and kind. For example, year Y, month 3
                ' and kind 6 end the key with Y & "03" & "6", so keys compare as text in calendar
                ' order.
                ErgSerial = KinRs.Fields(0).Value & New String(" ", 47 - Len(KinRs.Fields(0).Value)) & KinRs.Fields(0).Value & New String(" ", 10 - Len(KinRs.Fields(0).Value)) &
                            KinRs.Fields(KinRs.Fields.Count - 5).Value & New String(" ", 10 - Len(KinRs.Fields(KinRs.Fields.Count - 5).Value)) &
                            New String(" ", 47 - Len(KinRs.Fields(0).Value & New String(" ", 10 - Len(KinRs.Fields(0).Value)) &
                            KinRs.Fields(KinRs.Fields.Count - 5).Value & New String(" ", 10 - Len(KinRs.Fields(KinRs.Fields.Count - 5).Value)))) &
                            KinRs.Fields(0).Value & New String(" ", 10 - Len(KinRs.Fields(0).Value)) &
                            KinRs.Fields(1).Value & New String(" ", 10 - Len(KinRs.Fields(1).Value)) &
                            New String(" ", 47 - Len(KinRs.Fields(0).Value & New String(" ", 10 - Len(KinRs.Fields(0).Value)) &
                            KinRs.Fields(1).Value & New String(" ", 10 - Len(KinRs.Fields(1).Value)))) &
                            KinRs.Fields(0).Value & New String(" ", 10 - Len(KinRs.Fields(0).Value)) & KinRs.Fields(1).Value & New String(" ", 10 - Len(KinRs.Fields(1).Value)) &
                            CStr(KinRs.Fields(KinRs.Fields.Count - 8).Value) &
                            CStr(IIf(KinRs.Fields(KinRs.Fields.Count - 7).Value <= 9, "0", "")) & CStr(KinRs.Fields(KinRs.Fields.Count - 7).Value) & CStr(KinRs.Fields(KinRs.Fields.Count - 6).Value)
                ' Only the key fields are copied here; LoadKinKin then fills the rest of the
                ' record from them.
                TmpRec(0).Ccode = CStr(KinRs.Fields(KinRs.Fields.Count - 10).Value)
                TmpRec(0).Ecode = CStr(KinRs.Fields(KinRs.Fields.Count - 9).Value)
                TmpRec(0).Ketos = CShort(KinRs.Fields(KinRs.Fields.Count - 8).Value)
                TmpRec(0).Kmonth = CByte(KinRs.Fields(KinRs.Fields.Count - 7).Value)
                TmpRec(0).Kapod = CByte(KinRs.Fields(KinRs.Fields.Count - 6).Value)


                ''CALCULATIONS START

                ''Load KinKin and Company/Ypo/Ergaz Records
                LoadKinKin(TmpRec(0), False, False, True, True, False, False, False, False)
                ''Calculate KinRecItems
                CalcKinSums(TmpRec(0))

                ' ErgCompCode still holds the previous row's company at this point, so company
                ' data is reloaded only when the company changes.
                If ErgCompCode <> Trim(KinRs.Fields(0).Value) Then
                    ''Company Transparensy Change Load Company/Ypo Record Only
                    LoadDtComp(KinRs.Fields(0).Value, Etos)
                End If

                ' Group break on the first row, a new company or a new branch. The pending totals
                ' are printed before the new header.
                If ErgCompCode = "" Or ErgCompCode <> Trim(KinRs.Fields(KinRs.Fields.Count - 10).Value) Or (ErgYpo <> "" And ErgYpo <> Trim(KinRs.Fields(KinRs.Fields.Count - 5).Value)) Then
                    ''Print the current sum because of the record valid values changes
                    If TotSum(3) <> 0 Then
                        ' ErgCompCode and ErgYpo still describe the finished group here, because
                        ' they are updated only after the employee block.
                        PrtSum_Bibl(PrtObj, TmpRec, TotSum, PrtLine, Etos, PrtNoAd, KnfseiErg, MhnesErg, Ekfolio, ErgCompCode, ErgYpo)
                    End If

                    ' Name and type are padded to 41 characters and the line to 149 columns, the
                    ' print width passed to Initprint. Then a five-character tag is added. The key
                    ' has only the company and company+branch tiers, a prefix of every detail key
                    ' in the group.
                    PrtLine = "Επων.Επιχ.:" & KinRs.Fields(KinRs.Fields.Count - 4).Value & New String(" ", 41 - Len(KinRs.Fields(KinRs.Fields.Count - 4).Value))
                    PrtLine = PrtLine & "Είδος Επιχ.:" & KinRs.Fields(KinRs.Fields.Count - 3).Value
                    PrtLine = PrtLine & New String(" ", 149 - Len(PrtLine))
                    PrtObj.PutLine(PrtLine & "1    ", KinRs.Fields(0).Value & New String(" ", 47 - Len(KinRs.Fields(0).Value)) & KinRs.Fields(0).Value & New String(" ", 10 - Len(KinRs.Fields(0).Value)) &
                                       KinRs.Fields(KinRs.Fields.Count - 5).Value & New String(" ", 10 - Len(KinRs.Fields(KinRs.Fields.Count - 5).Value)))

                    PrtLine = "Διεύθυνση :" & KinRs.Fields(KinRs.Fields.Count - 2).Value & New String(" ", 41 - Len(KinRs.Fields(KinRs.Fields.Count - 2).Value))
                    PrtLine = PrtLine & "Πόλη:       " & KinRs.Fields(KinRs.Fields.Count - 1).Value
                    PrtLine = PrtLine & New String(" ", 149 - Len(PrtLine))
                    PrtObj.PutLine(PrtLine & "1^   ", KinRs.Fields(0).Value & New String(" ", 47 - Len(KinRs.Fields(0).Value)) & KinRs.Fields(0).Value & New String(" ", 10 - Len(KinRs.Fields(0).Value)) &
                                       KinRs.Fields(KinRs.Fields.Count - 5).Value & New String(" ", 10 - Len(KinRs.Fields(KinRs.Fields.Count - 5).Value)))
                End If

                ' New employee: the employee code or the company code differs from the previous
                ' row.
                If ErgEcode <> Trim(CStr(KinRs.Fields(KinRs.Fields.Count - 9).Value)) Or ErgCompCode <> Trim(CStr(KinRs.Fields(KinRs.Fields.Count - 10).Value)) Then
                    If Apov <> Etos Then LoadDtComp(KinRs.Fields(0).Value, Etos) : Apov = Etos
                    ' Ekfolio is the running serial number, right-aligned in four columns; nothing
                    ' here resets it when the company changes.
                    Ekfolio = Ekfolio + 1

                    PrtLine = New String(" ", 4 - Len(CStr(Ekfolio))) & CStr(Ekfolio) & " "
                    ' The two name fields are joined by a space, cut to 24 characters and padded
                    ' to 25.
                    ErgTspXrCode = Mid(Trim(CStr(KinRs.Fields(2).Value)) & " " & Trim(CStr(KinRs.Fields(3).Value)), 1, 24)
                    PrtLine = PrtLine & ErgTspXrCode & New String(" ", 25 - Len(ErgTspXrCode))

                    ' The specialty text is cut to Codes(1).FldLen(0), or 50 characters fewer when
                    ' the serial number ends in 51482, then trimmed and padded to 21.
                    PrtLine = PrtLine & Trim(Left(CStr(KinRs.Fields(KinRs.Fields.Count - 11).Value), Codes(1).FldLen(0) - IIf(Right(Appl.SerialNo, 5) = "51482", 50, 0))) & New String(" ", 21 - Len(Trim(Left(CStr(KinRs.Fields(KinRs.Fields.Count - 11).Value), Codes(1).FldLen(0) - IIf(Right(Appl.SerialNo, 5) = "51482", 50, 0)))))
                    PrtLine = PrtLine & Mid(CStr(KinRs.Fields(18).Value), 5, 4) & " "
                    ' Characters 7-8, 5-6 and 3-4 of Iproslipsi(0) are printed with slashes, so
                    ' "20150301" prints as "01/03/15".
                    PrtLine = PrtLine & Mid(TmpRec(0).Iproslipsi(0), 7, 2) & "/" & Mid(TmpRec(0).Iproslipsi(0), 5, 2) & "/" & Mid(TmpRec(0).Iproslipsi(0), 3, 2) & " "
                    ' Years shown are previous service plus Fields(94) plus SumDays through
                    ' December of Ketos, divided by 300 and truncated; 1950 gives 6. More than
                    ' three digits prints "***".
                    ErgTspXrCode = Format(Int((TmpRec(0).IgenProyp + KinRs.Fields(94).Value + SumDays(TmpRec(0).Ccode, TmpRec(0).Ecode, TmpRec(0).Iproslipsi(0), TmpRec(0).IsymbStart, TmpRec(0).Ketos, 12, False, False, False, 0, 0, False)) / 300), "##0")
                    If Len(ErgTspXrCode) > 3 Then ErgTspXrCode = New String("*", 3)
                    PrtLine = PrtLine & New String(" ", 3 - Len(ErgTspXrCode)) & ErgTspXrCode & " "

                    ' Day counters restart per employee. TmpRec(1) is set to December, kind 6 of
                    ' Etos before LoadKinErg fills it from the current row.
                    KnfseiErg = 0
                    MhnesErg = 0
                    ErgDays = 0
                    TmpRec(1).Ketos = Etos
                    TmpRec(1).Kmonth = 12
                    TmpRec(1).Kapod = 6
                    LoadKinErg(TmpRec(1), KinRs, True, False, True, False, False)
                    ' In this case December of the previous year is counted too. Company data for
                    ' Etos-1 is loaded, the days for that record are computed, Khmeres/1000 is
                    ' added to KnfseiErg, and company data for Etos is loaded back.
                    If TmpRec(1).Ketos = 2021 And GlComp.Cadia20 = 1 Then
                        LoadDtComp(KinRs.Fields(0).Value, Etos - 1)

                        Dim PrevRec As Lbprog.Kinrec = TmpRec(1)
                        PrevRec.Ketos = PrevRec.Ketos - 1
                        PrevRec.Kmonth = 12
                        CalcDays(PrevRec, ErgDays, MhnesErg, False, False, False, True, True, True, True, False)
                        KnfseiErg = KnfseiErg + PrevRec.Khmeres / 1000

                        LoadDtComp(KinRs.Fields(0).Value, Etos)
                    End If
                    If Apov <> TmpRec(0).Ketos Then LoadDtComp(KinRs.Fields(0).Value, TmpRec(0).Ketos) : Apov = TmpRec(0).Ketos
                    ' Balances for Etos and Etos+1 are fetched once per employee, before that
                    ' employee's detail rows use them.
                    GetPrevYpolEaAd(KinRs.Fields(0).Value, KinRs.Fields(1).Value, Etos, ErgPrEtChng(0), ErgPrYpoSk(0), ErgPrYpoYarg(0), ErgPrMhnYarg(0))
                    GetPrevYpolEaAd(KinRs.Fields(0).Value, KinRs.Fields(1).Value, Etos + 1, ErgPrEtChng(1), ErgPrYpoSk(1), ErgPrYpoYarg(1), ErgPrMhnYarg(1))
                    ' CalcDays adds to ErgDays in thousandths of a day. They are rounded to whole
                    ' days and added, so 22000 adds 22 to the entitlement column.
                    CalcDays(TmpRec(1), ErgDays, MhnesErg, False, True, False, TmpRec(0).Iplhres = 1 And TmpRec(0).Ifull = 1, False, False, False, False)
                    KnfseiErg = KnfseiErg + RoundNum(ErgDays / 1000, 0)
                    ErgTspXrCode = Format(KnfseiErg, "###0") : If Len(ErgTspXrCode) > 3 Then ErgTspXrCode = New String("*", 3)
                    PrtLine = PrtLine & New String(" ", 3 - Len(ErgTspXrCode)) & ErgTspXrCode
                    PrtLine = PrtLine & New String(" ", 149 - Len(PrtLine))
                    ' Tag "5"; the key stops after the company+employee tier, a prefix of every
                    ' ErgSerial for that employee.
                    PrtObj.PutLine(PrtLine & "5    ", KinRs.Fields(0).Value & New String(" ", 47 - Len(KinRs.Fields(0).Value)) & KinRs.Fields(0).Value & New String(" ", 10 - Len(KinRs.Fields(0).Value)) &
                                   KinRs.Fields(KinRs.Fields.Count - 5).Value & New String(" ", 10 - Len(KinRs.Fields(KinRs.Fields.Count - 5).Value)) &
                                   New String(" ", 47 - Len(KinRs.Fields(0).Value & New String(" ", 10 - Len(KinRs.Fields(0).Value)) &
                                   KinRs.Fields(KinRs.Fields.Count - 5).Value & New String(" ", 10 - Len(KinRs.Fields(KinRs.Fields.Count - 5).Value)))) &
                                   KinRs.Fields(0).Value & New String(" ", 10 - Len(KinRs.Fields(0).Value)) & KinRs.Fields(1).Value & New String(" ", 10 - Len(KinRs.Fields(1).Value)))


                End If

                ' Remembered for the next row's company, branch and employee break tests.
                ErgCompCode = Trim(CStr(KinRs.Fields(KinRs.Fields.Count - 10).Value))
                ErgEcode = Trim(CStr(KinRs.Fields(KinRs.Fields.Count - 9).Value))
                ErgYpo = Trim(CStr(KinRs.Fields(KinRs.Fields.Count - 5).Value))
                ''Calculate KinMnt's Adeia
                If Apov <> TmpRec(0).Ketos Then LoadDtComp(KinRs.Fields(0).Value, TmpRec(0).Ketos) : Apov = TmpRec(0).Ketos
                ' The label depends on the kind: 3 allowance, 4 compensation, 6 leave taken, 7
                ' leave not taken. The 44 spaces after it bring the line to the days column.
                Select Case TmpRec(0).Kapod
                    Case 3
                        PrtLine = "     Επίδομα Αδείας           "
                    Case 4
                        PrtLine = "     Αποζημίωση Αδείας        "
                    Case 6
                        PrtLine = "     Αδεια Ληφθείσα           "
                    Case 7
                        PrtLine = "     Μη Ληφθείσα Αδεια        "
                End Select
                PrtLine = PrtLine & New String(" ", 44)

                AdDays = 0
                AdApod = 0 : AdKrat = 0 : AdPlhr = 0
                ' Kind 3 is costed by the ErgPrYpoSk balance in the Else part; every other kind is
                ' costed by days and the ErgPrEtChng balance.
                If TmpRec(0).Kapod <> 3 Then
                    ' For kind 6, unless IcalcType is 2, days come from ProhDays(1) of
                    ' CalcHmAdeias. Otherwise Khmeres is in thousandths of a day: Khmeres 12000
                    ' gives 12 days, 10 when Ipenth is set. In both cases special-purpose leave
                    ' (IadEidSk=1) counts a quarter.
                    If TmpRec(0).Kapod = 6 And TmpRec(0).IcalcType <> 2 Then
                        CalcHmAdeias(TmpRec(0), False, True, ProhDays)
                        AdDays = RoundNum(IIf(TmpRec(0).IadEidSk = 1, ProhDays(1) / 4, ProhDays(1)), 0)
                    Else
                        If TmpRec(0).Ipenth Then
                            AdDays = RoundNum(IIf(TmpRec(0).IadEidSk = 1, TmpRec(0).Khmeres / 4800, TmpRec(0).Khmeres / 1200), 0)
                        Else
                            AdDays = RoundNum(IIf(TmpRec(0).IadEidSk = 1, TmpRec(0).Khmeres / 4000, TmpRec(0).Khmeres / 1000), 0)
                        End If
                    End If


                    ' Next-year rows pay only out of ErgPrEtChng(1). Example: balance 5000 and
                    ' AdDays 10 with Sapod 100000 give AdApod 50000, AdDays 5 and a zero balance.
                    ' A smaller row consumes its days from the balance at full pay. With a zero
                    ' balance every amount stays 0 and the row is not printed.
                    If TmpRec(0).Ketos > Etos Then
                        If ErgPrEtChng(1) <> 0 Then 'PrEtChng
                            If AdDays >= (ErgPrEtChng(1) / 1000) Then
                                AdApod = RoundNum(TmpRec(0).Sapod * ((ErgPrEtChng(1) / 1000) / AdDays), 0)
                                AdKrat = RoundNum(TmpRec(0).Skrat * ((ErgPrEtChng(1) / 1000) / AdDays), 0)
                                AdPlhr = TmpRec(0).Splhr + TmpRec(0).Kprokat(0) + TmpRec(0).Kprokat(1) + TmpRec(0).Kprokat(2) + TmpRec(0).Kprokat(3) + TmpRec(0).Kdaneio
                                AdPlhr = RoundNum(AdPlhr * ((ErgPrEtChng(1) / 1000) / AdDays), 0)
                                AdDays = ErgPrEtChng(1) / 1000
                                ErgPrEtChng(1) = 0
                            Else
                                AdApod = TmpRec(0).Sapod
                                AdKrat = TmpRec(0).Skrat
                                AdPlhr = TmpRec(0).Splhr + TmpRec(0).Kprokat(0) + TmpRec(0).Kprokat(1) + TmpRec(0).Kprokat(2) + TmpRec(0).Kprokat(3) + TmpRec(0).Kdaneio
                                ErgPrEtChng(1) = ErgPrEtChng(1) - (AdDays * 1000)
                            End If
                        End If

                    Else
                        ' Current-year rows: with both balance and days zero, the full amounts are
                        ' used.
                        If (ErgPrEtChng(0) + AdDays) = 0 Then 'Apodoxes Apo Allagi se Allo.Empl apo Tin idia Etaireia
                            AdApod = TmpRec(0).Sapod
                            AdKrat = TmpRec(0).Skrat
                            AdPlhr = TmpRec(0).Splhr + TmpRec(0).Kprokat(0) + TmpRec(0).Kprokat(1) + TmpRec(0).Kprokat(2) + TmpRec(0).Kprokat(3) + TmpRec(0).Kdaneio
                        Else
                            ' The carried balance covers part of the days. With balance 4000 and
                            ' AdDays 10, AdDays becomes 6 and amounts are scaled by 6/(6+4)=0.6.
                            If (ErgPrEtChng(0) / 1000) < AdDays Then
                                AdDays = AdDays - (ErgPrEtChng(0) / 1000)
                                AdApod = RoundNum(TmpRec(0).Sapod * (AdDays / (AdDays + (ErgPrEtChng(0) / 1000))), 0)
                                AdKrat = RoundNum(TmpRec(0).Skrat * (AdDays / (AdDays + (ErgPrEtChng(0) / 1000))), 0)
                                AdPlhr = TmpRec(0).Splhr + TmpRec(0).Kprokat(0) + TmpRec(0).Kprokat(1) + TmpRec(0).Kprokat(2) + TmpRec(0).Kprokat(3) + TmpRec(0).Kdaneio
                                AdPlhr = RoundNum(AdPlhr * (AdDays / (AdDays + (ErgPrEtChng(0) / 1000))), 0)
                                ErgPrEtChng(0) = 0
                            Else
                                ' The balance covers every day: it shrinks by AdDays (8000 less 3
                                ' days gives 5000) and the amounts stay 0, so nothing prints.
                                ErgPrEtChng(0) = CLng(((ErgPrEtChng(0) / 1000) - AdDays) * 1000)
                                AdDays = 0
                            End If
                        End If
                    End If
                    ' Amounts are held in hundredths and printed divided by 100. A value wider
                    ' than nine characters prints as asterisks, and a zero day count prints blank.
                    If AdApod <> 0 Then
                        If AdDays <> 0 Then
                            ErgTspXrCode = Format(AdDays, "##0")
                        Else
                            ErgTspXrCode = ""
                        End If
                        If Len(ErgTspXrCode) > 3 Then ErgTspXrCode = New String("*", 3)
                        ErgTspXrCode = New String(" ", 3 - Len(ErgTspXrCode)) & ErgTspXrCode : PrtLine = PrtLine & ErgTspXrCode & " "
                        ' For kind 6, start and end come from Kadeia(0) and (1), with two
                        ' characters, a slash and two more each. Other kinds get 12 spaces so the
                        ' amount columns stay aligned.
                        If TmpRec(0).Kapod = 6 Then PrtLine = PrtLine & Mid(TmpRec(0).Kadeia(0), 1, 2) & "/" & Mid(TmpRec(0).Kadeia(0), 3, 2) & " "
                        If TmpRec(0).Kapod = 6 Then PrtLine = PrtLine & Mid(TmpRec(0).Kadeia(1), 1, 2) & "/" & Mid(TmpRec(0).Kadeia(1), 3, 2) & " "
                        If TmpRec(0).Kapod <> 6 Then PrtLine = PrtLine & New String(" ", 12)
                        ErgTspXrCode = Format(AdApod / 100, "##,##0.00")
                        If Len(ErgTspXrCode) > 9 Then ErgTspXrCode = New String("*", 9)
                        ErgTspXrCode = New String(" ", 9 - Len(ErgTspXrCode)) & ErgTspXrCode : PrtLine = PrtLine & ErgTspXrCode & New String(" ", 11)
                        TotSum(0) = TotSum(0) + AdApod
                    End If
                Else
                    ' Allowance rows use ErgPrYpoSk, in the same units as Khmeres. A next-year row
                    ' pays the share balance/Khmeres when Khmeres is at least the balance,
                    ' otherwise in full.
                    If TmpRec(0).Ketos > Etos Then
                        If TmpRec(0).Khmeres >= ErgPrYpoSk(1) Then
                            AdApod = RoundNum(TmpRec(0).Sapod * (ErgPrYpoSk(1) / TmpRec(0).Khmeres), 0)
                            AdKrat = RoundNum(TmpRec(0).Skrat * (ErgPrYpoSk(1) / TmpRec(0).Khmeres), 0)
                            AdPlhr = TmpRec(0).Splhr + TmpRec(0).Kprokat(0) + TmpRec(0).Kprokat(1) + TmpRec(0).Kprokat(2) + TmpRec(0).Kprokat(3) + TmpRec(0).Kdaneio
                            AdPlhr = RoundNum(AdPlhr * (ErgPrYpoSk(1) / TmpRec(0).Khmeres), 0)
                        Else
                            AdApod = TmpRec(0).Sapod
                            AdKrat = TmpRec(0).Skrat
                            AdPlhr = TmpRec(0).Splhr + TmpRec(0).Kprokat(0) + TmpRec(0).Kprokat(1) + TmpRec(0).Kprokat(2) + TmpRec(0).Kprokat(3) + TmpRec(0).Kdaneio
                        End If
                    Else
                        ' With a current-year balance of 4000 and Khmeres 10000, amounts are
                        ' scaled by (10000-4000)/10000=0.6 and the balance is cleared. A larger
                        ' balance is reduced by Khmeres while the row is paid in full.
                        If ErgPrYpoSk(0) <> 0 Then
                            If TmpRec(0).Khmeres >= ErgPrYpoSk(0) Then
                                AdApod = RoundNum(TmpRec(0).Sapod * ((TmpRec(0).Khmeres - ErgPrYpoSk(0)) / TmpRec(0).Khmeres), 0)
                                AdKrat = RoundNum(TmpRec(0).Skrat * ((TmpRec(0).Khmeres - ErgPrYpoSk(0)) / TmpRec(0).Khmeres), 0)
                                AdPlhr = TmpRec(0).Splhr + TmpRec(0).Kprokat(0) + TmpRec(0).Kprokat(1) + TmpRec(0).Kprokat(2) + TmpRec(0).Kprokat(3) + TmpRec(0).Kdaneio
                                AdPlhr = RoundNum(AdPlhr * ((TmpRec(0).Khmeres - ErgPrYpoSk(0)) / TmpRec(0).Khmeres), 0)
                                ErgPrYpoSk(0) = 0
                            Else
                                ErgPrYpoSk(0) = ErgPrYpoSk(0) - TmpRec(0).Khmeres
                                AdApod = TmpRec(0).Sapod
                                AdKrat = TmpRec(0).Skrat
                                AdPlhr = TmpRec(0).Splhr + TmpRec(0).Kprokat(0) + TmpRec(0).Kprokat(1) + TmpRec(0).Kprokat(2) + TmpRec(0).Kprokat(3) + TmpRec(0).Kdaneio
                            End If
                        Else
                            AdApod = TmpRec(0).Sapod
                            AdKrat = TmpRec(0).Skrat
                            AdPlhr = TmpRec(0).Splhr + TmpRec(0).Kprokat(0) + TmpRec(0).Kprokat(1) + TmpRec(0).Kprokat(2) + TmpRec(0).Kprokat(3) + TmpRec(0).Kdaneio
                        End If
                    End If
                    If AdApod <> 0 Then
                        ' 26 spaces plus the nine-character amount and a space fill the same 36
                        ' columns that days, dates, amount and 11 spaces take on other kinds. The
                        ' allowance therefore sits in the second amount column, and deductions and
                        ' paid line up in both.
                        PrtLine = PrtLine & New String(" ", 26)
                        ErgTspXrCode = Format(AdApod / 100, "##,##0.00")
                        If Len(ErgTspXrCode) > 9 Then ErgTspXrCode = New String("*", 9)
                        ErgTspXrCode = New String(" ", 9 - Len(ErgTspXrCode)) & ErgTspXrCode : PrtLine = PrtLine & ErgTspXrCode & " "
                        TotSum(1) = TotSum(1) + AdApod
                    End If
                End If

                ' Deductions and paid amount are added, along with the special-purpose remark for
                ' kind 6. The detail line is tagged "3" and keyed by ErgSerial.
                If AdApod <> 0 Then
                    ErgTspXrCode = Format(AdKrat / 100, "##,##0.00")
                    If Len(ErgTspXrCode) > 9 Then ErgTspXrCode = New String("*", 9)
                    ErgTspXrCode = New String(" ", 9 - Len(ErgTspXrCode)) & ErgTspXrCode : PrtLine = PrtLine & ErgTspXrCode & " "
                    ErgTspXrCode = Format(AdPlhr / 100, "##,##0.00")
                    If Len(ErgTspXrCode) > 9 Then ErgTspXrCode = New String("*", 9)
                    ErgTspXrCode = New String(" ", 9 - Len(ErgTspXrCode)) & ErgTspXrCode : PrtLine = PrtLine & ErgTspXrCode & " "
                    If TmpRec(0).Kapod = 6 And TmpRec(0).IadEidSk = 1 Then PrtLine = PrtLine & "Ειδικ.Σκοπού"
                    PrtLine = PrtLine & New String(" ", 149 - Len(PrtLine))
                    PrtObj.PutLine(PrtLine & "3    ", ErgSerial)
                End If

                ' TotSum(3) is the total the group-break and final tests check before printing a
                ' sum.
                TotSum(2) = TotSum(2) + AdKrat : TotSum(3) = TotSum(3) + AdPlhr

                ' Second and third leave periods (Kadeia 2/3 and 4/5) print on their own lines
                ' only when both ends are non-blank. They start at column 78, under the start/end
                ' date columns of the detail line.
                If TmpRec(0).Kapod = 6 And Trim(TmpRec(0).Kadeia(2)) <> "" And Trim(TmpRec(0).Kadeia(3)) <> "" Then
                    PrtLine = New String(" ", 78)
                    PrtLine = PrtLine & Mid(TmpRec(0).Kadeia(2), 1, 2) & "/" & Mid(TmpRec(0).Kadeia(2), 3, 2) & " "
                    PrtLine = PrtLine & Mid(TmpRec(0).Kadeia(3), 1, 2) & "/" & Mid(TmpRec(0).Kadeia(3), 3, 2) & " "
                    PrtLine = PrtLine & New String(" ", 149 - Len(PrtLine))
                    PrtObj.PutLine(PrtLine & "3    ", ErgSerial)
                End If

                If TmpRec(0).Kapod = 6 And Trim(TmpRec(0).Kadeia(4)) <> "" And Trim(TmpRec(0).Kadeia(5)) <> "" Then
                    PrtLine = New String(" ", 78)
                    PrtLine = PrtLine & Mid(TmpRec(0).Kadeia(4), 1, 2) & "/" & Mid(TmpRec(0).Kadeia(4), 3, 2) & " "
                    PrtLine = PrtLine & Mid(TmpRec(0).Kadeia(5), 1, 2) & "/" & Mid(TmpRec(0).Kadeia(5), 3, 2) & " "
                    PrtLine = PrtLine & New String(" ", 149 - Len(PrtLine))
                    PrtObj.PutLine(PrtLine & "3    ", ErgSerial)
                End If

                ' The inner loop skips following-year rows once the current employee has no
                ' next-year balance left. It exits at any row with Ketos <= Etos, or while
                ' ErgPrEtChng(1) or ErgPrYpoSk(1) is nonzero. When the employee or company
                ' changes, those balances are fetched again for the new employee.
                KinRs.MoveNext()
                If KinRs.EOF = False Then
                    Do
                        If ErgEcode <> Trim(CStr(KinRs.Fields(KinRs.Fields.Count - 9).Value)) Or ErgCompCode <> Trim(CStr(KinRs.Fields(KinRs.Fields.Count - 10).Value)) Then
                            GetPrevYpolEaAd(KinRs.Fields(0).Value, KinRs.Fields(1).Value, Etos + 1, ErgPrEtChng(1), ErgPrYpoSk(1), ErgPrYpoYarg(1), ErgPrMhnYarg(1))
                        End If
                        If (ErgEcode <> Trim(CStr(KinRs.Fields(KinRs.Fields.Count - 9).Value)) And
                            KinRs.Fields(KinRs.Fields.Count - 8).Value <= Etos) Or (KinRs.Fields(KinRs.Fields.Count - 8).Value <= Etos Or ErgPrEtChng(1) <> 0 Or ErgPrYpoSk(1) <> 0) Then Exit Do
                        KinRs.MoveNext()
                    Loop Until KinRs.EOF = True
                End If
            Loop Until KinRs.EOF = True

            ' Totals of the last group, which no later break would print.
            If TotSum(3) <> 0 Then
                PrtSum_Bibl(PrtObj, TmpRec, TotSum, PrtLine, Etos, PrtNoAd, KnfseiErg, MhnesErg, Ekfolio, ErgCompCode, ErgYpo)
            End If

            ' Title rows 0–5 give the report heading, the column captions and the column numbers.
            ' The separator rows are laid out to the same 149-column width.
            PrtObj.FixTitles("Βιβλίο Αδειών (Ετος : " & CStr(Etos) & ")", 0, False)
            PrtObj.FixTitles(New String(" ", 149) & "|", 1, True, 1)
            PrtObj.FixTitles("                                                  Ετος Ημερ/νία Ετη   Αδεια   Συμφ/θησα   Αποδοχές   Επίδομα    Σύνολο Υπόλοιπο               Υπογρ ", 2, False)
            PrtObj.FixTitles(" Α/Α|Ονοματεπώνυμο           |Ειδικότητα          |Γεν.|Προσ/ψης|Υπ.| Δικ|Ληφ|Εναρ.| Λήξη|   Αδείας|   Αδειας|Κρατήσεων|Καταβληθ.|Παρατηρήσεις|Εργαζ|", 3, True)
            PrtObj.FixTitles("               1                        2           3      4     4       5         6         7         7         8         9                         ", 4, False)
            PrtObj.FixTitles("    |                        |                    |    |        |   |         |   |", 5, True, 1, 1, 1, 1, 1, 1, 1, 1)

            ' The print width of 149 matches the padding of every line built above.
            PrtObj.Initprint(149, 6, 0, 0, True, True, False, "", "", "")
            PrtObj.PictPages()
        Else
            ' Nothing matched the filters, so message 18 is shown and no print window is opened.
            ErrMess(18, "", "", 0)
        End If
        GoTo Exit_PrtBibl

Err_PrtBibl:
        MsgBox(Err.Description, MsgBoxStyle.Critical, Title:="ΠΡΟΣΟΧΗ")
        ' Execution goes back to the statement after the one that failed.
        Resume Next
Exit_PrtBibl:
        ' Reached when the main flow finishes, since errors resume in place, so the recordset is
        ' closed on both the empty and non-empty paths.
        KinRs.Close()
        KinRs = Nothing
    End Sub

End Module
