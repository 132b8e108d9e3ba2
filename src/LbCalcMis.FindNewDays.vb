' Totals the year's day and hour figures for one Kin record by reading the other stored Kin rows
' of the same Ccode, Ecode and Ketos, month by month. Each row is loaded with LoadKinKin and
' passed through CalcMonth and FixDays_NewDays. FindMisthMonths chooses the months that count.
' Months not covered by stored rows are filled afterwards, either from the Ergaz row through
' LoadKinErg or from a copy of Kin. Results return through the ByRef arguments, through Kin fields
' such as Korom, IsumDays, KposMon and KposDec, and through Trace(24). The module-level SynErg
' table, filled by CalcSynErg during the scan, becomes KposMon and KposDec at the end.
Option Strict Off
Option Explicit On

Imports ADODB
Imports VB = Microsoft.VisualBasic
Partial Module LbCalcMis

    ''' <summary>
    ''' PrevHm is zeroed below, but ThmeresOr, ThourOr and Shmeres are not, so they add onto
    ''' whatever the caller passes in. Shmeres is held in thousandths: Trace(24) prints Shmeres /
    ''' 1000 with three decimals.
    ''' </summary>
    Private Sub FindNewDays(ByRef Kin As Lbprog.Kinrec, ByRef ThmeresOr As Integer, ByRef ThourOr As Integer, ByVal Kinrequest As Boolean, ByVal FullAdia As Boolean, ByRef PrevHm As Integer, ByVal ShowMess As Boolean, ByRef Shmeres As Integer, ByVal AddMissing As Boolean, ByVal Force As Boolean)
        Dim Rs, RsKin As New Recordset
        Dim Mhnas As Byte
        Dim Kindata As Lbprog.Kinrec
        Dim FirstTimeMess, FirstTimeAsth, IpoxAbsStop As Boolean
        ' Slot 0 sums Sapod of every summed row. Slot 1 takes only IypalOrom 2 rows, with Syper
        ' and Kprim removed and Kepidoma added. Slot 1 alone feeds Kin.Korom.
        Dim KitrieAsth(1) As Integer
        Dim HmAdeias(1) As Integer
        Dim mmm As Integer
        Dim Kins As Byte
        Dim Tdif, SumTdif, PrevSumTdif As Single
        Dim KbasLog, ProsAsthCount As Integer
        Dim SkepsAr As String
        Dim AsthM As Byte
        Dim TotalNewDays As Boolean
        ' Column 0 is set by FindMisthMonths for selected months. Column 1 is set once a month has
        ' gone through CalcMonth, so the fill-in passes touch only months that are selected but
        ' still unprocessed.
        Dim BL(11, 1) As Boolean
        ' Holds the month of the last row run through CalcMonth. One month can return several rows
        ' (one per Kapod), and comparing against this keeps per-month work such as the day count,
        ' SumTdif and AsthM from repeating.
        Dim PrevKmonth As Byte
        Kindata.Initialize()
        PrevKmonth = 0
        KitrieAsth(0) = 0
        KitrieAsth(1) = 0
        PrevHm = 0
        FirstTimeMess = True
        TotalNewDays = False
        IpoxAbsStop = False
        mmm = 0
        Call FindMisthMonths(Kin.Ccode, Kin.Ecode, Kin.Ketos, Kin.Kmonth, BL, FullAdia)
        Kins = 0
        ProsAsthCount = 0
        AsthM = 0
        ' Kins is the number of selected months, which equals SumTdif when every month contributes
        ' a Tdif of 1.
        For I = 0 To 11
            If BL(I, 0) Then
                Kins = Kins + 1
            End If
        Next I
        For Mhnas = 0 To 11
            If BL(Mhnas, 0) = False Then
                GoTo NxtMon
            End If
            ' One query per selected month, with apostrophes doubled in the codes. Only Kapod 0,
            ' 3, 4, 6, 7 and 9 are read, and the rows of a month come back in rising Kapod order.
            Rs.Open("Select Ccode,Ecode,Ketos,Kmonth,Kapod From Kins" & " Where Kins.Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And Kins.Ecode='" & Replace(Kin.Ecode, "'", "''") & "' And Ketos=" & CStr(Kin.Ketos) & " And Kapod In (0,3,4,6,7,9)" & " And Kmonth=" & CStr(Mhnas + 1) & " Order By Ketos,Kmonth,Kapod", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            If Rs.RecordCount > 0 Then
                Rs.MoveFirst()
                Do
                    If Kin.Kapod = 3 And Kin.Ketos >= 2021 Then
                        ' CalcSynErg runs for every row, whatever its Kapod, whenever the
                        ' requested record is Kapod 3 and Ketos is 2021 or later.
                        Call CalcSynErg(SynErg, Kin.Ccode, Kin.Ecode, Kin.Ketos, Rs.Fields(3).Value)
                    End If
                    Tdif = 0
                    Kindata.Ccode = Rs.Fields(0).Value
                    Kindata.Ecode = Rs.Fields(1).Value
                    Kindata.Ketos = Rs.Fields(2).Value
                    Kindata.Kmonth = Rs.Fields(3).Value
                    Kindata.Kapod = Rs.Fields(4).Value
                    Call LoadKinKin(Kindata, False, False, True, True, False, False, False, False)
                    ' The warning is shown at most once per call, for a stored row with the
                    ' request's Kapod but a different month.
                    If Kin.Kapod = Kindata.Kapod And Kin.Kmonth <> Kindata.Kmonth And ShowMess = True And FirstTimeMess = True Then
                        Call ErrMess(30, Kin.Ccode, Kin.Ecode, Kin.Kapod)
                        FirstTimeMess = False
                    End If
                    Select Case Kindata.Kapod
                        Case 3
                            ' A row for the requested month itself is left out unless Kinrequest
                            ' is False or Force is set.
                            If Kin.Kapod = 3 And (Kin.Kmonth <> Kindata.Kmonth Or Kinrequest = False Or Force) Then
                                PrevHm = PrevHm + Kindata.Khmeres
                                ' A counted Kapod 3 row restarts the day count mmm and marks
                                ' SynErg indexes 0 to Kmonth-1 as -1. These are later zeroed, so
                                ' KposMon and KposDec only see entries filled after this point.
                                mmm = 0
                                For I = 0 To Rs.Fields(3).Value - 1
                                    SynErg(I, 0) = -1
                                    SynErg(I, 1) = -1
                                Next I
                            End If
                        Case 4, 7
                            If Kin.Kapod <> 3 Then
                                If Kin.Kmonth <> Kindata.Kmonth Or Kin.Kapod <> Kindata.Kapod Or Kinrequest = False Or Force Then
                                    If Kindata.Ipenth Then
                                        ' Ipenth rows are rescaled before being added, e.g.
                                        ' Khmeres 2400 adds 2400 / 1200 * 1000 = 2000.
                                        PrevHm = PrevHm + (Kindata.Khmeres / 1200 * 1000)
                                    Else
                                        PrevHm = PrevHm + Kindata.Khmeres
                                    End If
                                End If
                            End If
                        Case Else
                            If PrevKmonth = 0 Or PrevKmonth <> Kindata.Kmonth Then
                                ' Adds the month's day count once per new month. The Kapod 3
                                ' branch resets this total, and it later divides the KposMon sum.
                                mmm = mmm + GetMaxMonthDay(Rs.Fields(2).Value, Rs.Fields(3).Value)
                            End If
                            If Kin.Kapod <> 3 Then
                                If Kindata.Kapod = 6 Then
                                    If Kin.Kmonth <> Kindata.Kmonth Or Kin.Kapod <> Kindata.Kapod Or Kinrequest = False Or Force Then
                                        If Kindata.IcalcType <> 2 Then
                                            Call CalcHmAdeias(Kindata, False, True, HmAdeias)
                                            ' When IadEidSk is 1 a quarter is taken, e.g.
                                            ' HmAdeias(1) = 8 gives 2, stored as 2000.
                                            PrevHm = PrevHm + RoundNum(IIf(Kindata.IadEidSk = 1, HmAdeias(1) / 4, HmAdeias(1)), 0) * 1000
                                        Else
                                            If Kindata.Ipenth Then
                                                PrevHm = PrevHm + RoundNum(IIf(Kindata.IadEidSk = 1, (Kindata.Khmeres / 4800), (Kindata.Khmeres / 1200)) * 1000, 0)
                                            Else
                                                PrevHm = PrevHm + RoundNum(IIf(Kindata.IadEidSk = 1, Kindata.Khmeres / 4, Kindata.Khmeres), 0)
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                            ' Base amount handed to CalcMonth: Khmeres plus KdtAsth slots 3 to 5
                            ' scaled by 100. The totals below add all six slots.
                            KbasLog = Kindata.Khmeres + (Kindata.KdtAsth(3) + Kindata.KdtAsth(4) + Kindata.KdtAsth(5)) * 100
                            If Kindata.IypalOrom = 2 Then
                                ' For an Idaskal 1 row from month 9 on, the running totals are
                                ' cleared once, so the totals restart from that row.
                                If Kindata.Idaskal = 1 And Kindata.Kmonth >= 9 And TotalNewDays = False Then
                                    ThmeresOr = 0 : ThourOr = 0 : KitrieAsth(1) = 0
                                    TotalNewDays = True
                                End If
                                ThmeresOr = ThmeresOr + Kindata.Khmeres + (Kindata.KdtAsth(0) + Kindata.KdtAsth(1) + Kindata.KdtAsth(2) + Kindata.KdtAsth(3) + Kindata.KdtAsth(4) + Kindata.KdtAsth(5)) * 100
                                ThourOr = ThourOr + Kindata.Khour + (Kindata.KhrAsth(0) + Kindata.KhrAsth(1) + Kindata.KhrAsth(2) + Kindata.KhrAsth(3) + Kindata.KhrAsth(4) + Kindata.KhrAsth(5)) * 100
                            End If
                            ' The first row of a month always enters. Later rows of the same month
                            ' enter only when Ifull is 0 or the request has Idaskal 1.
                            If PrevKmonth = 0 Or PrevKmonth <> Kindata.Kmonth Or Kindata.Ifull = 0 Or Kin.Idaskal = 1 Then
                                ' Val of the first four characters of Iproslipsi(0) is compared
                                ' with Ketos. Ketos 2023 against "2020..." gives 3, so the whole
                                ' month counts with Tdif 1. Otherwise FixMonth sets Tdif.
                                If Kin.Ketos - Val(VB.Left(Kindata.Iproslipsi(0), 4)) >= 2 Then
                                    Tdif = 1
                                Else
                                    Call FixMonth(Kindata, Kindata.Ketos, Kindata.Kmonth, Tdif)
                                End If
                                BL(Kindata.Kmonth - 1, 1) = True
                                If PrevKmonth <> Kindata.Kmonth Then
                                    ' SumTdif takes each month's Tdif once, even when the month is
                                    ' re-entered for another row.
                                    SumTdif = SumTdif + Tdif
                                End If
                                Call CalcMonth(Kindata, Kin, Shmeres, Tdif, KbasLog)
                                If Kindata.Iapoxorisi(0) <> "" Then
                                    ' SkepsAr is the month as yyyymm, e.g. Ketos 2022, Kmonth 3
                                    ' gives "202203". It is compared with the first six characters
                                    ' of Iapoxorisi(0).
                                    SkepsAr = Kindata.Ketos & New String("0"c, 2 - Len(CStr(Kindata.Kmonth))) & Kindata.Kmonth
                                    If VB.Left(Kindata.Iapoxorisi(0), 6) = SkepsAr Then
                                        If PrevKmonth = 0 Or PrevKmonth <> Kindata.Kmonth Then
                                            AsthM = AsthM + 1
                                        End If
                                        ' IpoxAbsStop lets this projection happen once per call,
                                        ' even if several rows share the matching month.
                                        If Kin.Ketos - Val(VB.Left(Kindata.Iproslipsi(0), 4)) >= 2 And IpoxAbsStop = False Then
                                            If Kin.Ifull = 0 Then
                                                ' With Kin.Ifull 0, KbasLog becomes a day count
                                                ' times 1000, times 1.2 when Iweek is at least 3 and
                                                ' Iplhres is 1. CalcMonth runs again with it, and
                                                ' KbasLog is then taken back off Shmeres.
                                                KbasLog = CountHmerol(Kindata) * 1000
                                                If Kin.Iweek >= 3 Then
                                                    If Kin.Iplhres = 1 Then
                                                        KbasLog = KbasLog * 1.2
                                                    End If
                                                End If
                                                Call CalcMonth(Kindata, Kin, Shmeres, Tdif, KbasLog)
                                                Shmeres = Shmeres - KbasLog
                                            End If
                                            ' Projects the base over the remaining months, e.g.
                                            ' Kmonth 9 and KbasLog 25000 add 75000.
                                            Shmeres = Shmeres + (KbasLog * (12 - Kindata.Kmonth))
                                            IpoxAbsStop = True
                                        End If
                                        ' For Kapod 3 the capped amount is parked in ProsAsthCount
                                        ' and Shmeres restarts at 0. It is added back near the
                                        ' end.
                                        If Kin.Kapod = 3 Then
                                            Call FixDays_NewDays(Kin, Shmeres)
                                            If PrevKmonth <> Kindata.Kmonth Then
                                                ProsAsthCount = ProsAsthCount + Shmeres
                                            End If
                                            Shmeres = 0
                                        End If
                                    End If
                                End If
                                Call FixDays_NewDays(Kin, Shmeres)
                                PrevKmonth = Kindata.Kmonth
                            End If
                            ' KitrieAsth is summed only when the request is IypalOrom 2 and either
                            ' has no Kscode or Kspin, or has IactSymb 0.
                            If (Kin.Kscode = "" Or Kin.Kspin = "" Or Kin.IactSymb = 0) And Kin.IypalOrom = 2 Then
                                Call CalcKinSums(Kindata)
                                KitrieAsth(0) = KitrieAsth(0) + Kindata.Sapod
                                If Kindata.IypalOrom = 2 Then
                                    KitrieAsth(1) = KitrieAsth(1) + Kindata.Sapod - Kindata.Syper - Kindata.Kprim + Kindata.Kepidoma
                                End If
                                ' For each non-blank KepidCod on the request, any matching code on
                                ' the row has its KepidAxia taken off the totals.
                                For I = 0 To 4
                                    If Trim(Kin.KepidCod(I)) <> "" Then
                                        For J = 0 To 4
                                            If Kindata.KepidCod(J) = Kin.KepidCod(I) Then
                                                KitrieAsth(0) = KitrieAsth(0) - Kindata.KepidAxia(J)
                                                If Kindata.IypalOrom = 2 Then
                                                    KitrieAsth(1) = KitrieAsth(1) - Kindata.KepidAxia(J)
                                                End If
                                            End If
                                        Next J
                                    End If
                                Next I
                            End If
                    End Select
                    Rs.MoveNext()
                Loop Until Rs.EOF
            End If
            Rs.Close()
NxtMon:
        Next Mhnas

        ' Korom divides by hours in whole units, e.g. KitrieAsth(1) 50000 and ThourOr 25000 give
        ' 50000 / 25 = 2000. The ThourOr check avoids division by zero.
        If Kin.IypalOrom = 2 And ((Kin.Kscode = "" And Kin.Kspin = "") Or Kin.IactSymb = 0) And ThourOr <> 0 Then Kin.Korom = RoundNum(KitrieAsth(1) / (ThourOr / 1000), 0)

        ' SumTdif below Kins means some selected months did not count as full.
        If Kin.Iepox = 0 And SumTdif <> Kins Then
            ' Each missing month unit adds 25, e.g. Kins 12 and SumTdif 10 add 50.
            If Kinrequest = False Then Kin.IsumDays = Kin.IsumDays + (25 * (Kins - SumTdif))
            If FullAdia Or AddMissing Then
                FirstTimeAsth = True
                ' Fields 88 and 103 below are read by position from Select *, so they depend on
                ' the column order of Ergaz.
                RsKin.Open("Select * From Ergaz Where Ecode='" & Replace(Kin.Ecode, "'", "''") & "' And Ccode='" & Replace(Kin.Ccode, "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If RsKin.RecordCount > 0 Then
                    If RsKin.Fields(88).Value = 0 And RsKin.Fields(103).Value <> 3 Then
                        ' FirstTimeAsth stays True when no Ergaz row exists or its fields fail the
                        ' test. The copy-of-Kin pass below then runs instead.
                        FirstTimeAsth = False
                        For I = 1 To 12
                            ' Only selected months that no stored row covered are filled here.
                            If BL(I - 1, 0) = True And BL(I - 1, 1) = False Then
                                Kindata.Ketos = Kin.Ketos
                                Kindata.Kmonth = I
                                Call LoadKinErg(Kindata, RsKin, True, False, False, False, True)
                                KbasLog = CountHmerol(Kindata) * 1000
                                If Kin.Iweek >= 3 Then
                                    If Kin.Iplhres = 1 Then
                                        KbasLog = KbasLog * 1.2
                                    End If
                                End If
                                If Kindata.IypalOrom = 2 Then
                                    ThmeresOr = ThmeresOr + Kindata.Khmeres
                                    ThourOr = ThourOr + Kindata.Khour
                                End If
                                Tdif = 0
                                ' Same Tdif rule as the main loop. Here SumTdif is raised for
                                ' every filled month.
                                If Kin.Ketos - Val(VB.Left(Kindata.Iproslipsi(0), 4)) >= 2 Then
                                    Tdif = 1
                                Else
                                    Call FixMonth(Kindata, Kindata.Ketos, Kindata.Kmonth, Tdif)
                                End If
                                SumTdif = SumTdif + Tdif
                                Call CalcMonth(Kindata, Kin, Shmeres, Tdif, KbasLog)
                                If Kindata.Iapoxorisi(0) <> "" Then
                                    SkepsAr = Kindata.Ketos & New String("0"c, 2 - Len(CStr(Kindata.Kmonth))) & Kindata.Kmonth
                                    ' In the separation month the base is projected over the
                                    ' remaining months. Unlike the main loop, this happens for
                                    ' every such month.
                                    If VB.Left(Kindata.Iapoxorisi(0), 6) = SkepsAr Then
                                        AsthM = AsthM + 1
                                        If Kin.Ketos - Val(VB.Left(Kindata.Iproslipsi(0), 4)) >= 2 Then
                                            Shmeres = Shmeres + (KbasLog * (12 - Kindata.Kmonth))
                                            If Kin.Kapod = 3 Then
                                                Call FixDays_NewDays(Kin, Shmeres)
                                                ProsAsthCount = ProsAsthCount + Shmeres
                                                Shmeres = 0
                                            End If
                                        End If
                                    Else
                                        ' Reached only when the separation month is later than
                                        ' this month. A parked ProsAsthCount is then moved back
                                        ' into Shmeres and capped.
                                        If VB.Left(Kindata.Iapoxorisi(0), 6) >= SkepsAr Then
                                            If Kin.Ketos - Val(VB.Left(Kindata.Iproslipsi(0), 4)) >= 2 Then
                                                Shmeres = Shmeres + ProsAsthCount
                                                Call FixDays_NewDays(Kin, Shmeres)
                                                ProsAsthCount = 0
                                            End If
                                        End If
                                    End If
                                End If
                                Call FixDays_NewDays(Kin, Shmeres)
                            End If
                        Next I
                    End If
                End If
                RsKin.Close()
                If FirstTimeAsth = True Then
                    PrevSumTdif = SumTdif
                    ' Kindata takes Kin's data, and only Kmonth and the date lists are changed per
                    ' month.
                    Call CopyKinData(Kin, Kindata)
                    For I = 1 To 12
                        If BL(I - 1, 0) = True And BL(I - 1, 1) = False Then
                            Tdif = 0
                            Kindata.Kmonth = I
                            Call LoadMoreDates(Kindata.Ccode, Kindata.Ecode, Kindata.Ketos, Kindata.Kmonth, Kindata.Iproslipsi, Kindata.Iapoxorisi, Kindata.Iproidop, Kindata.ImorePros)
                            If Kin.Ketos - Val(Mid(Kin.Iproslipsi(0), 1, 4)) >= 2 Then
                                Tdif = 1
                            Else
                                Call FixMonth(Kindata, Kindata.Ketos, I, Tdif)
                            End If
                            SumTdif = SumTdif + Tdif
                            ' In this pass only Ifull 1 data reaches CalcMonth.
                            If Kindata.Ifull = 1 Then
                                If Kin.Idaskal = 1 Then KbasLog = CountHmerol(Kindata) * 1000
                                Call CalcMonth(Kindata, Kin, Shmeres, Tdif, KbasLog)
                                If Kindata.Iapoxorisi(0) <> "" Then
                                    SkepsAr = Kindata.Ketos & New String("0"c, 2 - Len(CStr(Kindata.Kmonth))) & Kindata.Kmonth
                                    If VB.Left(Kindata.Iapoxorisi(0), 6) > SkepsAr Then
                                        If Kin.Ketos - Val(VB.Left(Kindata.Iproslipsi(0), 4)) >= 2 Then
                                            If Kin.Kapod = 3 And ProsAsthCount <> 0 Then
                                                If Kin.IypalOrom = 1 Then
                                                    ' If the parked amount plus Shmeres would pass the
                                                    ' cap, Shmeres is cut to the remainder and no
                                                    ' further months are filled.
                                                    If Shmeres + ProsAsthCount > 12500 Then Shmeres = 12500 - ProsAsthCount : Exit For
                                                Else
                                                    If Shmeres + ProsAsthCount > 13000 Then Shmeres = 13000 - ProsAsthCount : Exit For
                                                End If
                                            End If
                                        End If
                                    End If
                                    If VB.Left(Kindata.Iapoxorisi(0), 6) = SkepsAr Then
                                        AsthM = AsthM + 1
                                        If Kin.Ketos - Val(VB.Left(Kindata.Iproslipsi(0), 4)) >= 2 Then
                                            Shmeres = Shmeres + (KbasLog * (12 - Kindata.Kmonth))
                                            If Kin.Kapod = 3 Then
                                                Call FixDays_NewDays(Kin, Shmeres)
                                                ProsAsthCount = ProsAsthCount + Shmeres
                                                Shmeres = 0
                                            End If
                                        End If
                                    End If
                                End If
                                Call FixDays_NewDays(Kin, Shmeres)
                            End If
                        End If
                    Next I
                    ' Scales all totals by the growth of SumTdif in this pass, e.g. PrevSumTdif 8
                    ' and SumTdif 10 turn Shmeres 100000 into 125000. The non-zero check guards
                    ' the division.
                    If Kin.Ifull = 0 And Kin.Idaskal = 0 And SumTdif <> PrevSumTdif And PrevSumTdif <> 0 Then
                        Shmeres = RoundNum(Shmeres * SumTdif / PrevSumTdif, 0)
                        ThmeresOr = RoundNum(ThmeresOr * SumTdif / PrevSumTdif, 0)
                        ThourOr = RoundNum(ThourOr * SumTdif / PrevSumTdif, 0)
                        Call FixDays_NewDays(Kin, Shmeres)
                    End If
                End If
            End If
            ' Both statements after Then belong to the single-line If, so the capping call also
            ' needs Kapod 3 as well as AsthM 0.
            If Kin.Kapod = 3 Then Shmeres = Shmeres + ProsAsthCount : If AsthM = 0 Then Call FixDays_NewDays(Kin, Shmeres)
            ' Hours are appended to the trace text only when ThourOr is non-zero.
            Trace(24) = "Αναγωγή Ημερών=" & VB.Format(Shmeres / 1000, "##0.000") & IIf(ThourOr <> 0, " Αναγωγή Ωρών=" & VB.Format(ThourOr / 1000, "##0.000"), "")
        Else
            If Kin.Kapod = 3 Then Shmeres = Shmeres + ProsAsthCount
            Trace(24) = "Σύνολο Ημερών=" & VB.Format(Shmeres / 1000, "##0.000") & IIf(ThourOr <> 0, " Αναγωγή Ωρών=" & VB.Format(ThourOr / 1000, "##0.000"), "")
        End If
        ' Entries left at -1 by a Kapod 3 row become 0, so they add nothing to the sums below.
        For I = 0 To 11
            If SynErg(I, 0) = -1 Then SynErg(I, 0) = 0
            If SynErg(I, 1) = -1 Then SynErg(I, 1) = 0
        Next I

        If Kin.Kapod = 3 And Kin.Ketos >= 2021 Then
            If SynErg(0, 0) + SynErg(1, 0) + SynErg(2, 0) + SynErg(3, 0) + SynErg(4, 0) + SynErg(5, 0) + SynErg(6, 0) + SynErg(7, 0) + SynErg(8, 0) + SynErg(9, 0) + SynErg(10, 0) + SynErg(11, 0) <> 0 And mmm <> 0 Then
                ' The SynErg column 0 sum is scaled by 10000 over mmm and capped at 10000, e.g.
                ' 180 over mmm 365 gives about 4931.
                Kin.KposMon = ((SynErg(0, 0) + SynErg(1, 0) + SynErg(2, 0) + SynErg(3, 0) + SynErg(4, 0) + SynErg(5, 0) + SynErg(6, 0) + SynErg(7, 0) + SynErg(8, 0) + SynErg(9, 0) + SynErg(10, 0) + SynErg(11, 0)) * 10000) / mmm
                If Kin.KposMon > 10000 Then Kin.KposMon = 10000
                ' Weighted mean of column 1 by column 0, e.g. weights 10 and 20 with values 5 and
                ' 8 give (50 + 160) / 30 = 7.
                Kin.KposDec = (SynErg(0, 0) * SynErg(0, 1) + SynErg(1, 0) * SynErg(1, 1) + SynErg(2, 0) * SynErg(2, 1) + SynErg(3, 0) * SynErg(3, 1) + SynErg(4, 0) * SynErg(4, 1) + SynErg(5, 0) * SynErg(5, 1) + SynErg(6, 0) * SynErg(6, 1) + SynErg(7, 0) * SynErg(7, 1) + SynErg(8, 0) * SynErg(8, 1) + SynErg(9, 0) * SynErg(9, 1) + SynErg(10, 0) * SynErg(10, 1) + SynErg(11, 0) * SynErg(11, 1)) / (SynErg(0, 0) + SynErg(1, 0) + SynErg(2, 0) + SynErg(3, 0) + SynErg(4, 0) + SynErg(5, 0) + SynErg(6, 0) + SynErg(7, 0) + SynErg(8, 0) + SynErg(9, 0) + SynErg(10, 0) + SynErg(11, 0))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Caps Shmeres only for Kapod 3 requests, at 12500 when IypalOrom is 1 and 13000 otherwise.
    ''' Other requests pass through unchanged.
    ''' </summary>
    Private Sub FixDays_NewDays(ByRef Kin As Lbprog.Kinrec, ByRef Shmeres As Integer)
        If Kin.Kapod = 3 Then
            If Kin.IypalOrom = 1 Then
                If Shmeres > 12500 Then Shmeres = 12500
            Else
                If Shmeres > 13000 Then Shmeres = 13000
            End If
        End If
    End Sub
End Module
