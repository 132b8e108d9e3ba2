' Computes a period allowance in thousandths of a day, and of an hour for hourly staff, for one
' employee record. It walks that year's joined Kins/KinsIst rows for the period's months, adds
' each month's worked and paid-absence days, scales them to calendar days, then applies the
' period's fraction and cap. Kapod 1 covers months 1 to 4 and any other value covers months 5 to
' 12; the record's month, a hire month and a departure month narrow this range. Along the way it
' fills the module arrays SynErg (a 12-by-2 per-month pair traced as days and a percentage, with
' -1 marking covered months) and Trace (one text line per month and row type, plus slots 24 and
' 25). The result stays in the ByRef Shmeres and Shour, and KposMon, KposDec and optionally
' Khmeres and Khour are set on Kin.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop
Partial Module LbCalcMis
    ''' <summary>
    ''' Shmeres and Shour are added to, not cleared, on entry, so the caller's values count unless a
    ''' change of terms resets them mid-loop. ShowMess allows error 129 or 30 to be shown. UpdKin
    ''' decides whether Kin.Khmeres and Kin.Khour are written. EidSkop adds Kapod 9 rows and lets
    ''' the record's own month count as already received.
    ''' </summary>
    Private Sub CalcOldDoro(ByRef Kin As Lbprog.Kinrec, ByRef Shmeres As Integer, ByRef Shour As Integer, ByVal ShowMess As Boolean, ByVal AddMissing As Boolean, ByVal Force As Boolean, ByVal UpdKin As Boolean, ByVal EidSkop As Boolean)
        Dim MysRec As New ADODB.Recordset
        Dim myRec As New ADODB.Recordset
        Dim myKin As New Lbprog.Kinrec, HmerDay As Single, KMonStart As Byte, KMonEnd As Byte, KMon As Byte
        Dim MySql As String, KMonNew As Byte, KapOld As Byte, OneKap As Boolean, NumIst As Byte
        ' KmerMod is the running absence-day total across rows; it starts at the Long default of
        ' zero, and once it reaches 36 IkanDoro stops further absence credit.
        Dim IkanDoro As Boolean, KmerDoro As Integer, KmerMod As Long, AddMerDoro As Integer
        ' TotHmer(0) sums all credited days for hourly staff and TotHmer(1) only those of months
        ' that carried hours; their ratio later scales Shour.
        Dim TotHmer(1) As Integer, PrevKmereres As Integer, PrevKhour As Integer
        Dim SynHmer As Integer, KmerSyn As Integer
        'Αν Force=Τrue τότε υπολογισμός και για Ερ/νε μήνες που καταχωρήθηκαν χωρίς την έγκριση 6-Ατομική
        myKin.Initialize()
        OneKap = False
        IkanDoro = False
        NumIst = 0
        KmerDoro = 0
        KmerSyn = 0
        TotHmer(0) = 0
        TotHmer(1) = 0
        PrevKmereres = 0
        PrevKhour = 0
        KapOld = 0
        HmerDay = 0
        SynHmer = 0
        KMon = 0
        ' For Kapod 2 with Kmonth 9 the window becomes months 5 to 9; for Kapod 1 with Kmonth 7 it
        ' stays 1 to 4.
        If Kin.Kapod = 1 Then
            KMonStart = 1
            KMonEnd = 4
            If Kin.Kmonth < KMonEnd Then KMonEnd = Kin.Kmonth
        Else
            KMonStart = 5
            KMonEnd = 12
            If Kin.Kmonth < KMonEnd Then KMonEnd = Kin.Kmonth
        End If
        ' Iproslipsi and Iapoxorisi hold the year in characters 1-4 and the month in 5-6.
        If Kin.Iproslipsi(0) <> "" And Force = True And Val(Left(Kin.Iproslipsi(0), 4)) = Kin.Ketos Then KMonStart = Val(Mid(Kin.Iproslipsi(0), 5, 2))
        ' A departure in this year ends the window at the departure month. A departure month
        ' outside the period (say 3 with Kapod 2) gives an end of 3 before the start of 5, so the
        ' main query finds no rows.
        If Kin.Iapoxorisi(0) <> "" And Val(Left(Kin.Iapoxorisi(0), 4)) = Kin.Ketos Then
            If (Val(Mid(Kin.Iapoxorisi(0), 5, 2)) <= 4 And Kin.Kapod = 1) Or (Val(Mid(Kin.Iapoxorisi(0), 5, 2)) >= 5 And Kin.Kapod = 2) Then
                ' Inside the period, at least one row of type 0, 6 or 9 must exist for the
                ' departure month, otherwise the routine leaves with Shmeres and Shour untouched.
                myRec.Open("Select Count(*) From Kins Where Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And Ecode='" & Replace(Kin.Ecode, "'", "''") & "' And Ketos=" & Kin.Ketos & " And Kmonth=" & Val(Mid(Kin.Iapoxorisi(0), 5, 2)) & " And Kapod In (0,6,9)", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                ' The count also seeds NumIst, the month counter used later to extrapolate a
                ' missing month.
                NumIst = myRec.Fields(0).Value
                myRec.Close()
                If NumIst = 0 Then
                    If ShowMess = True Then Call ErrMess(129, "", "", 0)
                    Exit Sub
                End If
            End If
            KMonEnd = Val(Mid(Kin.Iapoxorisi(0), 5, 2))
            ' Kapod 1 never runs past month 4 even when the departure is later.
            If KMonEnd > 4 And Kin.Kapod = 1 Then KMonEnd = 4
        End If
        'Μηδενισμός Συνεργασιών
        For I = 0 To 11
            SynErg(I, 0) = 0
            SynErg(I, 1) = 0
        Next I
        'Συμπλήρωση array Συνεργασιών για όλο το έτος
        MySql = "Select Kmonth,Kapod,Khmeres,Khour,Kdtasth1,Kdtasth2,Kdtasth3,Kdtasth4,Kdtasth5,Kdtasth6,Khrasth1,Khrasth2,Khrasth3,Khrasth4,Khrasth5,Khrasth6,KeggHm,KeggHours,Ketos,Iypalorom,Ifull,Iplhres,KprAsth1+KprAsth2+KprAsth3 From Kins Inner Join KinsIst On (Kins.Ccode=KinsIst.Ccode And Kins.Ecode=KinsIst.Ecode And Kins.Ketos=KinsIst.Ietos And Kins.Kmonth=KinsIst.Imonth And Kins.Kapod=KinsIst.Iapod) Where Kins.Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And Kins.Ecode='" & Replace(Kin.Ecode, "'", "''") & "' And Kins.Ketos=" & Kin.Ketos & " And Kins.Kmonth>=" & KMonStart & " And Kins.Kmonth<=" & KMonEnd & " And Kins.Kapod In (0,6," & IIf(EidSkop = True, "9,", "") & Kin.Kapod & ") Order By Kins.Ketos,Kins.Kmonth,Kins.Kapod"
        myRec.Open(MySql, MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If myRec.RecordCount > 0 Then
            myRec.MoveFirst()
            Do While Not myRec.EOF
                ' A month whose pair is still zero or negative is filled by CalcSynErg before its
                ' row is used.
                If SynErg(myRec.Fields(0).Value - 1, 0) <= 0 Then CalcSynErg(SynErg, Kin.Ccode, Kin.Ecode, Kin.Ketos, myRec.Fields(0).Value)
                If myRec.Fields(0).Value >= KMonStart And myRec.Fields(0).Value <= KMonEnd Then
                    ' NumIst goes up once per new month whose first row is not of the period's own
                    ' Kapod; KapOld holds the previous row's month, so later rows of the same
                    ' month do not count again.
                    If KapOld <> myRec.Fields(0).Value And myRec.Fields(1).Value <> Kin.Kapod Then NumIst = NumIst + 1
                    ' Rows of the period's own Kapod, and every row of a month where the terms
                    ' changed (KMon), never reach the summing branch below.
                    If myRec.Fields(1).Value = Kin.Kapod Or KMon = myRec.Fields(0).Value Then
                        ' Fields Count-4 to Count-2 are Iypalorom, Ifull and Iplhres. A match
                        ' marks a prior row under the same terms whose Khmeres and Khour count as
                        ' already received (KmerDoro, KmerSyn).
                        If myRec.Fields(myRec.Fields.Count - 4).Value = Kin.IypalOrom And myRec.Fields(myRec.Fields.Count - 3).Value = Kin.Ifull And myRec.Fields(myRec.Fields.Count - 2).Value = Kin.Iplhres Then
                            ' The record's own month is left out unless EidSkop is set.
                            If myRec.Fields(0).Value <> Kin.Kmonth Or EidSkop = True Then
                                KmerDoro = KmerDoro + myRec.Fields(2).Value
                                KmerSyn = KmerSyn + myRec.Fields(3).Value
                                SynHmer = 0
                                For I = 0 To myRec.Fields(0).Value - 1
                                    ' The -1 marker is what the SynHmer checks below test for; the
                                    ' final loop turns it back to zero.
                                    SynErg(myRec.Fields(0).Value - 1, 0) = -1
                                    SynErg(myRec.Fields(0).Value - 1, 1) = -1
                                Next I
                            End If
                        Else
                            ' Different terms: everything summed so far, including the caller's
                            ' Shmeres and Shour, is discarded, and counting restarts after this
                            ' month, with all months up to it marked -1.
                            KMon = myRec.Fields(0).Value
                            KmerDoro = 0
                            KmerSyn = 0
                            SynHmer = 0
                            Shmeres = 0
                            Shour = 0
                            TotHmer(0) = 0
                            TotHmer(1) = 0
                            IkanDoro = False
                            NumIst = 0
                            For I = 0 To myRec.Fields(0).Value - 1
                                SynErg(I, 0) = -1
                                SynErg(I, 1) = -1
                            Next I
                        End If
                    Else
                        ' OneKap turns True once a non-bonus row for the window's last month is
                        ' seen. While it stays False, the record's month is checked after the loop
                        ' and may be filled in as a missing month.
                        OneKap = (myRec.Fields(0).Value = KMonEnd And (Kin.Kapod = 1 Or Kin.Kapod = 2)) Or OneKap
                        ' Types 0 and 9 always count; type 6 counts only when Iepox is 0.
                        If myRec.Fields(1).Value = 0 Or myRec.Fields(1).Value = 9 Or (myRec.Fields(1).Value = 6 And Kin.Iepox = 0) Then
                            'Υπολογισμός με μέση ημερήσιας
                            KMonNew = GetMaxMonthDay(Kin.Ketos, myRec.Fields(0).Value)
                            ' February is always taken as 28 days here, overriding GetMaxMonthDay.
                            If myRec.Fields(0).Value = 2 Then KMonNew = 28
                            If Kin.IypalOrom = 2 Then
                                ' Hourly staff: hours are Khour plus Khrasth4-6 and KeggHours
                                ' scaled by 100.
                                Shour = Shour + myRec.Fields(3).Value + ((myRec.Fields(13).Value + myRec.Fields(14).Value + myRec.Fields(15).Value + myRec.Fields(17).Value) * 100)
                                TotHmer(0) = TotHmer(0) + myRec.Fields(2).Value + ((myRec.Fields(7).Value + myRec.Fields(8).Value + myRec.Fields(9).Value) * 100)
                                If myRec.Fields(3).Value + ((myRec.Fields(13).Value + myRec.Fields(14).Value + myRec.Fields(15).Value + myRec.Fields(17).Value) * 100) <> 0 Then
                                    ' Only months that carried hours add to TotHmer(1); e.g. 50000
                                    ' in TotHmer(0) against 40000 here later multiplies Shour by
                                    ' 1.25.
                                    TotHmer(1) = TotHmer(1) + myRec.Fields(2).Value + ((myRec.Fields(7).Value + myRec.Fields(8).Value + myRec.Fields(9).Value) * 100)
                                End If
                            End If
                            ' AddMerDoro is the month's credited days in thousandths: Khmeres plus
                            ' Kdtasth4-6 scaled by 100.
                            AddMerDoro = myRec.Fields(2).Value + ((myRec.Fields(7).Value + myRec.Fields(8).Value + myRec.Fields(9).Value) * 100)
                            If Kin.Iepox = 0 And Kin.Ifull = 1 Then
                                ' Full-time non-seasonal records up to the year and month limit
                                ' tested here use the older fixed-divisor rule; later ones use the
                                ' divisor branch further down.
                                If (Kin.Kmonth <= 4 And Kin.Ketos = 2016) Or (Kin.Ketos <= 2015) Then
                                    ' 25 credited days or more counts the whole calendar month
                                    ' plus KeggHm prorated over 25: a 30-day month with KeggHm 5
                                    ' gives 30000 + 30*5*100/25 = 30600.
                                    If AddMerDoro >= 25000 Then
                                        Shmeres = Shmeres + ((KMonNew * 1000) + (((KMonNew * myRec.Fields(16).Value) * 100) / 25))
                                    Else
                                        If Kin.IypalOrom = 1 Then
                                            HmerDay = 25
                                        Else
                                            If myRec.Fields(0).Value <> 2 Then HmerDay = 26 Else HmerDay = 24
                                        End If
                                        ' For this calculation type the fixed divisor is replaced
                                        ' by the working-day count of the row's month, loaded
                                        ' through LoadKinKin and CountHmerol.
                                        If Kin.IcalcType = 0 And Kin.Iplhres = 0 And Kin.Ifull = 1 Then
                                            myKin.Ccode = Kin.Ccode
                                            myKin.Ecode = Kin.Ecode
                                            myKin.Ketos = Kin.Ketos
                                            myKin.Kmonth = myRec.Fields(0).Value
                                            myKin.Kapod = myRec.Fields(1).Value
                                            LoadKinKin(myKin, False, False, True, False, False, False, False, False)
                                            HmerDay = CountHmerol(myKin)
                                        End If
                                        If HmerDay <> 0.0! Then
                                            ' Prorates to calendar days: a 31-day month, 13000
                                            ' credited, no KeggHm and divisor 26 give 31*13000/26
                                            ' = 15500.
                                            Shmeres += ((KMonNew * (AddMerDoro + (myRec.Fields(16).Value * 100))) / HmerDay)
                                        Else
                                            ' A zero divisor credits the whole month.
                                            Shmeres += (KMonNew * 1000)
                                        End If
                                    End If
                                Else
                                    If Kin.IcalcType = 0 Then
                                        myKin.Ccode = Kin.Ccode
                                        myKin.Ecode = Kin.Ecode
                                        ' The row's own year (field 18) is used, not the record's.
                                        myKin.Ketos = myRec.Fields(18).Value
                                        myKin.Kmonth = myRec.Fields(0).Value
                                        myKin.Kapod = myRec.Fields(1).Value
                                        LoadKinKin(myKin, False, False, True, False, False, False, False, False)
                                        HmerDay = CountHmerol(myKin)
                                        ' When Ipenth is set, or for full, Iplhres-1, IypalOrom-1
                                        ' staff with six working days, the divisor is raised by
                                        ' 1.2. For example, 22 becomes 26.4, which is then capped
                                        ' at 27 for IypalOrom 0 or set to 25 in the listed case.
                                        If Kin.Ipenth Or (Kin.Ifull = 1 And Kin.Iplhres = 1 And Ergasimes(myKin) = 6 And Kin.IypalOrom = 1) Then
                                            HmerDay = CSng(HmerDay * 1.2)
                                            If HmerDay > 27 And Kin.IypalOrom = 0 Then HmerDay = 27.0!
                                            If myKin.IypalOrom = 1 And myKin.Ifull = 1 And myKin.Iplhres = 1 Then HmerDay = 25
                                        End If
                                        ' IypalOrom 1 never divides by more than 25.
                                        If HmerDay > 25 And Kin.IypalOrom = 1 Then HmerDay = 25
                                    Else
                                        If Kin.IypalOrom = 1 Then
                                            HmerDay = 25
                                        Else
                                            If myRec.Fields(0).Value <> 2 Then HmerDay = 26 Else HmerDay = 24
                                        End If
                                    End If
                                    If HmerDay = 0.0! Then
                                        Shmeres = Shmeres + (KMonNew * 1000)
                                        ' SynHmer counts whole days, unlike Shmeres, and leaves
                                        ' out months marked -1.
                                        If SynErg(myRec.Fields(0).Value - 1, 0) <> -1 Then SynHmer = SynHmer + KMonNew
                                    Else
                                        ' With more credited days than the divisor covers, the
                                        ' month counts in full plus KeggHm prorated: divisor 25, a
                                        ' 31-day month and KeggHm 10 give 31000 + 31*1000/25 =
                                        ' 32240.
                                        If AddMerDoro > (HmerDay * 1000.0!) Then
                                            Shmeres = Shmeres + ((KMonNew * 1000) + (((KMonNew * (myRec.Fields(16).Value * 100)) / HmerDay)))
                                            If SynErg(myRec.Fields(0).Value - 1, 0) <> -1 Then
                                                SynHmer = SynHmer + KMonNew + ((KMonNew * (myRec.Fields(16).Value / 10)) / HmerDay)
                                                ' A SynErg day value equal to the month length is
                                                ' replaced by the prorated day count.
                                                If SynErg(myRec.Fields(0).Value - 1, 0) = KMonNew Then
                                                    SynErg(myRec.Fields(0).Value - 1, 0) = KMonNew + ((KMonNew * (myRec.Fields(16).Value / 10)) / HmerDay)
                                                End If
                                            End If
                                        Else
                                            ' Below the divisor, credited days and KeggHm are
                                            ' prorated together.
                                            Shmeres = Shmeres + ((KMonNew * (AddMerDoro + (myRec.Fields(16).Value * 100))) / HmerDay)
                                            If SynErg(myRec.Fields(0).Value - 1, 0) <> -1 Then
                                                SynHmer = SynHmer + ((KMonNew * ((AddMerDoro / 1000) + (myRec.Fields(16).Value / 10))) / HmerDay)
                                                If SynErg(myRec.Fields(0).Value - 1, 0) = KMonNew Then
                                                    ' A full-month SynErg day count is replaced by the
                                                    ' prorated days, rounded by CInt; any other value
                                                    ' has the prorated days added to it.
                                                    SynErg(myRec.Fields(0).Value - 1, 0) = CInt((KMonNew * ((AddMerDoro / 1000) + (myRec.Fields(16).Value / 10))) / HmerDay)
                                                Else
                                                    SynErg(myRec.Fields(0).Value - 1, 0) = SynErg(myRec.Fields(0).Value - 1, 0) + ((KMonNew * ((AddMerDoro / 1000) + (myRec.Fields(16).Value / 10))) / HmerDay)
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                                'Υπολογισμός Εποχικού
                            ElseIf Kin.Iepox = 1 Then
                                ' Seasonal staff: credited days are taken as recorded, without
                                ' calendar scaling.
                                Shmeres = Shmeres + AddMerDoro
                                If SynErg(myRec.Fields(0).Value - 1, 0) <> -1 Then SynHmer = SynHmer + KMonNew
                            End If
                            'Συμπλήρωση Αναρρωτικής & Απουσιών Μητρότητας (ανήλικο)
                            If Kin.Iepox = 0 And Kin.Ifull = 0 Then
                                ' Part-time non-seasonal staff add credited days and KeggHm
                                ' unscaled.
                                Shmeres = Shmeres + AddMerDoro + (myRec.Fields(16).Value * 100)
                                If SynErg(myRec.Fields(0).Value - 1, 0) <> -1 Then SynHmer = SynHmer + KMonNew
                            End If
                        End If
                    End If
                End If
                'Υπολογισμός Απουσιών και Αποβολής
                If IkanDoro = False Then
                    ' Absence days are Kdtasth1-3. The row only counts when they differ from the
                    ' KprAsth sum, though the amounts added are the Kdtasth1-3 days alone.
                    If myRec.Fields(4).Value + myRec.Fields(5).Value + myRec.Fields(6).Value - myRec.Fields(22).Value <> 0 Then
                        If myRec.Fields(0).Value >= KMonStart And myRec.Fields(0).Value <= KMonEnd Then
                            If Kin.Iepox = 0 And Kin.Ipenth = True Then
                                If Kin.Ifull = 1 Then
                                    ' With Ipenth the cap is 36 absence days across the period,
                                    ' and full-time staff get 7/6 of them: KmerMod 30 plus 10 more
                                    ' gives (36-30)*100*7/6 = 700.
                                    Shmeres = Shmeres + IIf(KmerMod + myRec.Fields(4).Value + myRec.Fields(5).Value + myRec.Fields(6).Value > 36, ((36 - KmerMod) * 100 * 7) / 6, ((myRec.Fields(4).Value + myRec.Fields(5).Value + myRec.Fields(6).Value) * 100 * 7) / 6)
                                Else
                                    Shmeres = Shmeres + IIf(KmerMod + myRec.Fields(4).Value + myRec.Fields(5).Value + myRec.Fields(6).Value > 36, (36 - KmerMod) * 100, ((myRec.Fields(4).Value + myRec.Fields(5).Value + myRec.Fields(6).Value) * 100))
                                End If
                            Else
                                ' Others are capped at 30 days; Math.Max keeps the share at zero
                                ' while KmerMod is between 30 and 36, since IkanDoro only stops
                                ' this block at 36.
                                Shmeres = Shmeres + IIf(KmerMod + myRec.Fields(4).Value + myRec.Fields(5).Value + myRec.Fields(6).Value > 30, Math.Max(30 - KmerMod, 0L) * 100, ((myRec.Fields(4).Value + myRec.Fields(5).Value + myRec.Fields(6).Value) * 100))
                                ' Hours are the credited absence share times Khrasth1-3 divided by
                                ' the absence days, so hours follow the proportion of days kept.
                                If Kin.IypalOrom = 2 Then Shour = Shour + (IIf(KmerMod + myRec.Fields(4).Value + myRec.Fields(5).Value + myRec.Fields(6).Value > 30, Math.Max(30 - KmerMod, 0L) * 100, ((myRec.Fields(4).Value + myRec.Fields(5).Value + myRec.Fields(6).Value) * 100)) * (myRec.Fields(10).Value + myRec.Fields(11).Value + myRec.Fields(12).Value)) / (myRec.Fields(4).Value + myRec.Fields(5).Value + myRec.Fields(6).Value)
                            End If
                        End If
                        ' KmerMod grows for every qualifying row, even when the window check above
                        ' added nothing.
                        KmerMod = KmerMod + myRec.Fields(4).Value + myRec.Fields(5).Value + myRec.Fields(6).Value
                        IkanDoro = KmerMod >= 36
                    End If
                End If
                If myRec.Fields(1).Value = 0 Or myRec.Fields(1).Value = 6 Then
                    If myRec.Fields(1).Value = 0 Then 'Bεβαιώνω σε ποιό μήνα θα πέσει το ΤΑ & το ΑΛ (για Συνεργασίες)
                        ' Trace slot (month-1)*2 holds the type-0 row and the next slot the type-6
                        ' row; the figure shown is the change since the previous row
                        ' (PrevKmereres).
                        Trace((myRec.Fields(0).Value - 1) * 2) = "Μήνας(TA):" & myRec.Fields(0).Value & " Ημερολ.Ημερες=" & Format((Shmeres - PrevKmereres) / 1000, "##0.000") & IIf(Kin.IypalOrom = 2, " Ωρες " & Format((Shour - PrevKhour) / 1000, "##0.000"), "")
                        If SynErg(myRec.Fields(0).Value - 1, 1) <> 0 Then
                            Trace((myRec.Fields(0).Value - 1) * 2) = Trace((myRec.Fields(0).Value - 1) * 2) & " Συνεργ." & SynErg(myRec.Fields(0).Value - 1, 0) & " Ημ." & Format(SynErg(myRec.Fields(0).Value - 1, 1) / 100, "##0.00") & "%"
                        End If
                    Else
                        Trace(1 + (myRec.Fields(0).Value - 1) * 2) = "Μήνας(ΑΛ):" & myRec.Fields(0).Value & " Ημερολ.Ημερες=" & Format((Shmeres - PrevKmereres) / 1000, "##0.000") & IIf(Kin.IypalOrom = 2, " Ωρες " & Format((Shour - PrevKhour) / 1000, "##0.000"), "")
                        If SynErg(myRec.Fields(0).Value - 1, 1) <> 0 Then
                            Trace(1 + (myRec.Fields(0).Value - 1) * 2) = Trace(1 + (myRec.Fields(0).Value - 1) * 2) & " Συνεργ." & SynErg(myRec.Fields(0).Value - 1, 0) & " Ημ." & Format(SynErg(myRec.Fields(0).Value - 1, 1) / 100, "##0.00") & "%"
                        End If
                    End If
                End If
                ' Kept so the next row's trace shows only its own increment.
                PrevKmereres = Shmeres
                PrevKhour = Shour
                ' KapOld holds this row's month for the NumIst test.
                KapOld = myRec.Fields(0).Value
                myRec.MoveNext()
            Loop
        End If
        myRec.Close()
        'Υπολογισμός Δώρου λόγω αφαίρεσης από άλλο Υπουργείο→Δηλαδή εθελοντής
        If Kin.IdoroDays <> 0 Then
            If HmerDay = 0 Then
                ' Extra IdoroDays are turned into calendar days with 30 over the divisor left by
                ' the last summed row, or 25 if none: 5 days with divisor 25 gives 6000.
                Shmeres = Shmeres + RoundNum(Kin.IdoroDays * 30 / 25 * 1000, 0)
            Else
                Shmeres = Shmeres + RoundNum(Kin.IdoroDays * 30 / HmerDay * 1000, 0)
            End If
        End If
        PrevKmereres = Shmeres
        PrevKhour = Shour
        'Υπολόγισμός Ωρομισθίου με βάση την Ωριαία
        If Kin.IypalOrom = 2 Then
            ' Scales hours up to all credited days; a zero TotHmer(1) leaves Shour as it is.
            If TotHmer(1) <> 0 Then Shour = RoundNum(Shour * (TotHmer(0) / TotHmer(1)), 0)
            Shour = Shour + Kin.IdoroHours
        End If
        If OneKap = False Then
            ' When no row of the window's last month was seen, the record's own month is checked
            ' for type 0, 6 or 9 rows.
            myRec.Open("Select Count(*) From Kins Where Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And Ecode='" & Replace(Kin.Ecode, "'", "''") & "' And Ketos=" & Kin.Ketos & " And Kmonth=" & Kin.Kmonth & " And Kapod In (0,6,9)", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            OneKap = myRec.Fields(0).Value <> 0
            myRec.Close()
        End If
        'Προσθήκη υπολοίπου μηνός για ημ/νηστές μισθ.
        If OneKap = False And Mid(Kin.Period, (Kin.Kapod - 1) * 8 + 4, 1) = "1" And AddMissing = True And CheckErgEnerg(Kin.Ccode, Kin.Ecode, Kin.Ketos, Kin.Kmonth) = True Then
            If Kin.Iepox = 1 Or Kin.Ifull = 0 Or Kin.IypalOrom = 2 Then
                If NumIst <> 0 Then
                    ' Seasonal, part-time or hourly staff extrapolate by one more month: NumIst 3
                    ' and 60000 give 80000.
                    Shmeres = RoundNum((Shmeres * (NumIst + 1)) / NumIst, 0)
                    SynHmer = RoundNum((SynHmer * (NumIst + 1)) / NumIst, 0)
                    Shour = RoundNum((Shour * (NumIst + 1)) / NumIst, 0)
                End If
            Else
                ' Others get a flat 30 days for Kapod 1 or 31 for Kapod 2.
                Shmeres = Shmeres + ((30 + Kin.Kapod - 1) * 1000)
                SynHmer = SynHmer + (30 + Kin.Kapod - 1)
            End If
            If Kin.Kapod = 1 Then
                ' Slots 6 and 22 are the type-0 trace lines of months 4 and 12.
                Trace(6) = "Μήνας(TA):4 Ημερολ.Ημερες=" & Format((Shmeres - PrevKmereres) / 1000, "##0.000") & IIf(Kin.IypalOrom = 2, " Ωρες " & Format((Shour - PrevKhour) / 1000, "##0.000"), "")
            Else
                Trace(22) = "Μήνας(TA):12 Ημερολ.Ημερες=" & Format((Shmeres - PrevKmereres) / 1000, "##0.000") & IIf(Kin.IypalOrom = 2, " Ωρες " & Format((Shour - PrevKhour) / 1000, "##0.000"), "")
            End If
        End If
        For I = 0 To 11
            ' Clears the -1 markers so they do not enter the sums below.
            If SynErg(I, 0) = -1 Then SynErg(I, 0) = 0
            If SynErg(I, 1) = -1 Then SynErg(I, 1) = 0
        Next I
        If SynErg(0, 0) + SynErg(1, 0) + SynErg(2, 0) + SynErg(3, 0) + SynErg(4, 0) + SynErg(5, 0) + SynErg(6, 0) + SynErg(7, 0) + SynErg(8, 0) + SynErg(9, 0) + SynErg(10, 0) + SynErg(11, 0) <> 0 And SynHmer <> 0 Then
            ' KposMon is SynErg days over SynHmer on a 10000 scale, capped at 10000: 15 over 30
            ' gives 5000.
            Kin.KposMon = ((SynErg(0, 0) + SynErg(1, 0) + SynErg(2, 0) + SynErg(3, 0) + SynErg(4, 0) + SynErg(5, 0) + SynErg(6, 0) + SynErg(7, 0) + SynErg(8, 0) + SynErg(9, 0) + SynErg(10, 0) + SynErg(11, 0)) * 10000) / SynHmer
            If Kin.KposMon > 10000 Then
                Kin.KposMon = 10000
            End If
            ' KposDec is the SynErg percentage averaged by days: 20 days at 5000 and 10 at 2000
            ' give 4000. The guard above keeps the divisor non-zero.
            Kin.KposDec = (SynErg(0, 0) * SynErg(0, 1) + SynErg(1, 0) * SynErg(1, 1) + SynErg(2, 0) * SynErg(2, 1) + SynErg(3, 0) * SynErg(3, 1) + SynErg(4, 0) * SynErg(4, 1) + SynErg(5, 0) * SynErg(5, 1) + SynErg(6, 0) * SynErg(6, 1) + SynErg(7, 0) * SynErg(7, 1) + SynErg(8, 0) * SynErg(8, 1) + SynErg(9, 0) * SynErg(9, 1) + SynErg(10, 0) * SynErg(10, 1) + SynErg(11, 0) * SynErg(11, 1)) / (SynErg(0, 0) + SynErg(1, 0) + SynErg(2, 0) + SynErg(3, 0) + SynErg(4, 0) + SynErg(5, 0) + SynErg(6, 0) + SynErg(7, 0) + SynErg(8, 0) + SynErg(9, 0) + SynErg(10, 0) + SynErg(11, 0))
            ' A zero average drops KposMon too.
            If Kin.KposDec = 0 Then Kin.KposMon = 0
        End If
        If Kin.Iepox = 1 Or Kin.Ifull = 0 Then
            ' Iplhres 1 with Iweek 3 or more first removes a 1.2 factor.
            If Kin.Iplhres = 1 And Kin.Iweek >= 3 Then Shmeres = RoundNum(Shmeres / 1.2, 0)
            If Kin.Kapod = 1 Then
                ' Seasonal or part-time staff get 2/13 for Kapod 1 and 1/8 otherwise, so 78000
                ' becomes 12000 under 2/13.
                Shmeres = RoundNum(Shmeres * 2 / 13, 0)
                If Kin.IypalOrom = 2 Then Shour = RoundNum(Shour * 2 / 13, 0)
                Trace(24) = "Δώρο (2/13) "
            Else
                Shmeres = RoundNum(Shmeres / 8, 0)
                If Kin.IypalOrom = 2 Then Shour = RoundNum(Shour / 8, 0)
                Trace(24) = "Δώρο (1/8) "
            End If
            If Kin.IypalOrom = 1 Then
                ' Caps are 12.5 or 25 days for IypalOrom 1 and 15 or 25 days for others, by Kapod.
                If Shmeres > 12500 * Kin.Kapod Then Shmeres = 12500 * Kin.Kapod
            Else
                If Shmeres > 15000 + (10000 * (Kin.Kapod - 1)) Then Shmeres = 15000 + (10000 * (Kin.Kapod - 1))
            End If
            Trace(24) = Trace(24) & "Ημερες=" & Format(Shmeres / 1000, "##0.000") & IIf(Kin.IypalOrom = 2, " Ωρες " & Format(Shour / 1000, "##0.000"), "")
        Else
            Select Case Kin.IypalOrom
                Case 0, 2
                    If Kin.Kapod = 1 Then
                        ' Full-time daily or hourly staff get 0.125 of the days for Kapod 1 and
                        ' 0.105 otherwise; e.g. 120000 gives 15000, exactly the Kapod 1 cap.
                        Shmeres = CInt(Shmeres * 0.125)
                    Else
                        Shmeres = CInt(Shmeres * 0.105)
                    End If
                    If Shmeres > 15000 + (10000 * (Kin.Kapod - 1)) Then Shmeres = 15000 + (10000 * (Kin.Kapod - 1))
                    ' Hours use 1/8 for both Kapod values.
                    If Kin.IypalOrom = 2 Then Shour = RoundNum(Shour / 8, 0)
                    If Kin.Kapod = 1 Then
                        Trace(24) = "Δώρο (Ημ=0.125/Ωρ=8) Ημερες=" & Format(Shmeres / 1000, "##0.000") & IIf(Kin.IypalOrom = 2, " Ωρες " & Format(Shour / 1000, "##0.000"), "")
                    Else
                        Trace(24) = "Δώρο (Ημ=0.105/Ωρ=8) Ημερες=" & Format(Shmeres / 1000, "##0.000") & IIf(Kin.IypalOrom = 2, " Ωρες " & Format(Shour / 1000, "##0.000"), "")
                    End If
                Case 1
                    If Kin.Kapod = 1 Then
                        ' IypalOrom 1 uses 12.5/120 for Kapod 1 and 2/19 otherwise: 237500 gives
                        ' 25000.
                        Shmeres = CInt((Shmeres * 12.5) / 120)
                    Else
                        Shmeres = CInt((Shmeres * 2) / 19)
                    End If
                    If Shmeres > 12500 * Kin.Kapod Then Shmeres = 12500 * Kin.Kapod
                    If Kin.Kapod = 1 Then
                        Trace(24) = "Δώρο (12.5/120) Ημερες=" & Format(Shmeres / 1000, "##0.000")
                    Else
                        Trace(24) = "Δώρο (2/19) Ημερες=" & Format(Shmeres / 1000, "##0.000")
                    End If

            End Select
        End If
        ' Slot 25 shows what was already received for the period.
        Trace(25) = "Ληφθέν Δώρο=" & Format(KmerDoro / 1000, "##0.000") & IIf(Kin.IypalOrom = 2, " Ωρες " & Format(KmerSyn / 1000, "##0.000"), "")
        If UpdKin = True Then
            ' With EidSkop and a window ending before the period's last month, the amount already
            ' received comes from the first later row of the period's Kapod, replacing the sum
            ' gathered in the loop.
            If EidSkop = True And ((Kin.Kapod = 1 And KMonEnd < 4) Or (Kin.Kapod = 2 And KMonEnd < 12)) Then
                MySql = "Select Khmeres,Khour From Kins Where Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And Ecode='" & Replace(Kin.Ecode, "'", "''") & "' And Ketos=" & Kin.Ketos & " And Kmonth>" & KMonEnd & " And Kapod=" & Kin.Kapod
                myRec.Open(MySql, MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If myRec.RecordCount > 0 Then
                    KmerDoro = myRec.Fields(0).Value
                    KmerSyn = myRec.Fields(1).Value
                End If
                myRec.Close()
            End If
            ' Only a positive remainder is written; otherwise Khmeres and Khour keep their
            ' previous values.
            If Shmeres > KmerDoro Then Kin.Khmeres = Shmeres - KmerDoro
            If Shour > KmerSyn Then Kin.Khour = Shour - KmerSyn
        End If
        ' Message 30 is shown whenever some amount counts as already received.
        If ShowMess = True And UpdKin = True And KmerDoro <> 0 Then Call ErrMess(30, Kin.Ccode, Kin.Ecode, Kin.Kapod)

    End Sub
End Module
