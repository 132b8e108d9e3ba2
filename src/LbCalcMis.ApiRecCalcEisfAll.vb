' Computes payroll figures for one Lbprog.Kinrec passed by reference: prorating Kmee and Amee for
' a partial month, a banded contribution, package and rate adjustments from the IkaPak table, and
' the paid amount with its derived base. Every routine reads and writes the same Kin record in
' place, so results depend on which fields earlier loaders and routines have already filled.
' CalcNayft calls CalcRestTameia before building KapodTakt, and CalcEisfAll reads KapodTakt with
' SumApod and SumEisfAll, so KapodTakt must be current before the contribution is computed.
' GetMetafAdEa builds its own Kin for each stored record of the following year and draws
' carried-over day balances down in record order. The three structures hold fixed-size arrays that
' stay Nothing until Initialize is called.
Option Strict Off
Option Explicit On

Imports ADODB
Imports Excel = Microsoft.Office.Interop.Excel
Imports VB = Microsoft.VisualBasic

Partial Module LbCalcMis

    ''' <summary>
    ''' Groups parallel arrays indexed by the same position; most have 30 slots (0 to 29), but
    ''' Anadrom, Prim and Isol have 18, so a loop shared across fields must respect the smaller
    ''' bound.
    ''' </summary>
    Public Structure ApiRec
        Dim Etos() As Short
        Dim Month() As Byte
        Dim Hmeres() As Integer
        Dim Days() As Byte
        Dim Hour() As Integer
        Dim DtAsth() As Integer
        Dim Misthos() As Integer
        Dim Axia(,) As Integer
        Dim Axia3() As integer
        Dim Epidoma() As Integer
        Dim EpidAxia(,) As Integer
        Dim Anadrom() As Integer
        Dim Prim() As Integer
        Dim Isol() As Integer
        Dim ProsDoro() As Integer
        Dim ErgazAx(,,) As Integer
        Dim ErgodAx(,,) As Integer
        Dim Eee() As Integer
        Dim Sposo(,,) As Integer
        Dim Fmy() As Integer
        Dim Prog(,) As Date
        Dim PosUsed(,) As Byte
        Dim PosAxia(,,) As Integer
        Dim ApiAxia() As Integer
        ''' <summary>
        ''' Must run before any field is used, since arrays in a Structure start as Nothing; ReDim
        ''' discards existing contents, so calling it again clears the record.
        ''' </summary>
        Public Sub Initialize()
            ReDim Etos(29)
            ReDim Month(29)
            ReDim Hmeres(29)
            ReDim Days(29)
            ReDim Hour(29)
            ReDim DtAsth(29)
            ReDim Misthos(29)
            ReDim Axia(29, 11)
            ReDim Axia3(29)
            ReDim Epidoma(29)
            ReDim EpidAxia(29, 4)
            ReDim Anadrom(17)
            ReDim Prim(17)
            ReDim Isol(17)
            ReDim ProsDoro(29)
            ReDim ErgazAx(29, 11, 1)
            ReDim ErgodAx(29, 11, 1)
            ReDim Eee(29)
            ReDim Sposo(29 , 29 , 1)
            ReDim Fmy(29)
            ReDim Prog(29, 1)
            ReDim PosUsed(29, 1)
            ReDim PosAxia(29, 11, 1)
            ReDim ApiAxia(29)
        End Sub
    End Structure
    ''' <summary>
    ''' Initialize sizes Yores to 31 by 4; Yhmer needs no setup.
    ''' </summary>
    Public Structure YperRec
        Dim Yhmer As String
        Dim Yores(,) As String
        Public Sub Initialize()
            ReDim Yores(30, 3)
        End Sub
    End Structure
    ''' <summary>
    ''' After Initialize every array has 19 slots (0 to 18), and Eisf has two columns per slot.
    ''' </summary>
    Public Structure ApdRec
        Dim Types() As Short
        Dim Days() As Byte
        Dim Hmer() As Integer
        Dim Apod() As Integer
        Dim Eisf(,) As Integer
        Dim Eee() As Integer
        Dim Mee() As Integer
        Dim Kyriak() As Byte
        Dim Paketo() As String
        Dim Epik() As Byte
        Dim Adate() As String
        Dim Edate() As String
        Public Sub Initialize()
            ReDim Types(18)
            ReDim Days(18)
            ReDim Hmer(18)
            ReDim Apod(18)
            ReDim Eisf(18, 1)
            ReDim Eee(18)
            ReDim Mee(18)
            ReDim Kyriak(18)
            ReDim Paketo(18)
            ReDim Epik(18)
            ReDim Adate(18)
            ReDim Edate(18)
        End Sub
    End Structure
    '----------------------------------------------------------------------------------------------
    ' Ρουτίνα για Υπολογισμό Αποδεον & ΕΙΣΦΟΡΑΣ
    '----------------------------------------------------------------------------------------------
    Public Sub CalcApdOAED(ByRef Kin As Lbprog.Kinrec)
        ' Resets both columns of KposAxia in all 12 rows, then clears Amee and Apos in each of the
        ' 60 rows whose Atype is not -1; rows marked -1 are left as they are.
        For I = 0 To 11
            Kin.KposAxia(I, 0) = 0 : Kin.KposAxia(I, 1) = 0
        Next I
        For I = 0 To 59
            If Kin.Atype(I) <> -1 Then
                Kin.Amee(I) = 0
                Kin.Apos(I) = 0
            End If
        Next I
    End Sub
    ''' <summary>
    ''' Prorates a partial month. The ratio is the day of Kprog(1) over the month length, optionally
    ''' snapped to whole days of Kdays. A row of type 0, 6 or 10 whose scaled days change is split:
    ''' the scaled part stays in place and the remainder goes into a free slot (Atype = -1). Other
    ''' used rows only get Amee scaled. A final pass moves any rounding difference so the Amee total
    ''' equals Kmee(0)+Kmee(1).
    ''' </summary>
    Public Sub CalcTsmede(ByRef Kin As Lbprog.Kinrec)
        Dim K, Mypoloipo As Integer
        Dim Tsmeres As Single
        Dim IStart, IDisStart As Byte
        Dim IEnd As Short
        Dim Drep As Byte
        ' A full month gives exactly 1, and Kin is left untouched.
        Tsmeres = VB.Day(Kin.Kprog(1)) / GetMaxMonthDay(Kin.Ketos, Kin.Kmonth)
        If Tsmeres = 1 Then Exit Sub
        ' Snaps the ratio to whole days. Day 10 of a 30-day month gives 0.3333; with Kdays 25 that
        ' is 8.33, rounded to 8, so the ratio becomes 8/25 = 0.32.
        If Tsmeres <> 1 And Kin.Kdays <> 0 Then
            Tsmeres = RoundNum(Kin.Kdays * Tsmeres, 0) / Kin.Kdays
        End If
        Kin.Kmee(0) = Kin.Kmee(0) * Tsmeres
        Kin.Kmee(1) = Kin.Kmee(1) * Tsmeres
        IStart = 0 : IDisStart = 0
        ' Finds the first free slot, where split remainders are written. A package "131" seen
        ' before it ends the routine, after Kmee has already been scaled. If no slot is -1, both
        ' starts stay 0 and IEnd becomes -1, so no row is split or scaled individually.
        For I = 0 To 59
            If VB.Trim(Kin.Apaket(I)) = "131" Then Exit Sub
            If Kin.Atype(I) = -1 Then
                IStart = I
                IDisStart = I
                Exit For
            End If
        Next I
        IEnd = IDisStart - 1
        ' Only rows before the first free slot are visited, so remainder rows appended during this
        ' loop are never processed again.
        For I = 0 To IEnd
            If Kin.Atype(I) = 0 Or Kin.Atype(I) = 6 Or Kin.Atype(I) = 10 Then
                Drep = Kin.Adays(I)
                ' A row is split only if scaling changes its days and leaves at least one day. The
                ' original is first copied to slot IStart, whose Adays then serves as the old day
                ' count for proportional rescaling: 25 days with Aapod 1000 at ratio 0.32 become 8
                ' days and 320.
                If Drep <> RoundNum(Drep * Tsmeres, 0) And RoundNum(Drep * Tsmeres, 0) <> 0 Then
                    Kin.Atype(IStart) = Kin.Atype(I)
                    Kin.Ahmer(IStart) = Kin.Ahmer(I)
                    Kin.Apaket(IStart) = Kin.Apaket(I)
                    Kin.Aepik(IStart) = Kin.Aepik(I)
                    Kin.Aapo(IStart) = Kin.Aapo(I)
                    Kin.Aeos(IStart) = Kin.Aeos(I)
                    Kin.Adays(IStart) = Kin.Adays(I)
                    Kin.Aapod(IStart) = Kin.Aapod(I)
                    Kin.AergazAx(IStart) = Kin.AergazAx(I)
                    Kin.AergodAx(IStart) = Kin.AergodAx(I)
                    Kin.Aeee(IStart) = Kin.Aeee(I)
                    Kin.Adays(I) = RoundNum(Kin.Adays(I) * Tsmeres, 0)
                    Kin.Aapod(I) = RoundNum((Kin.Aapod(I) * Kin.Adays(I)) / Kin.Adays(IStart), 0)
                    Kin.AergazAx(I) = RoundNum((Kin.AergazAx(I) * Kin.Adays(I)) / Kin.Adays(IStart), 0)
                    Kin.AergodAx(I) = RoundNum((Kin.AergodAx(I) * Kin.Adays(I)) / Kin.Adays(IStart), 0)
                    Kin.Aeee(I) = RoundNum((Kin.Aeee(I) * Kin.Adays(I)) / Kin.Adays(IStart), 0)
                    Kin.Amee(I) = RoundNum(Kin.Amee(I) * Tsmeres, 0)
                End If
                ' The slot then keeps the difference, 17 days and 680 in that example, so the two
                ' rows still add up to the original; IStart then advances.
                If Drep <> RoundNum(Drep * Tsmeres, 0) And RoundNum(Drep * Tsmeres, 0) <> 0 Then
                    Kin.Adays(IStart) = Kin.Adays(IStart) - Kin.Adays(I)
                    Kin.Aapod(IStart) = Kin.Aapod(IStart) - Kin.Aapod(I)
                    Kin.AergazAx(IStart) = Kin.AergazAx(IStart) - Kin.AergazAx(I)
                    Kin.AergodAx(IStart) = Kin.AergodAx(IStart) - Kin.AergodAx(I)
                    Kin.Aeee(IStart) = Kin.Aeee(IStart) - Kin.Aeee(I)
                    IStart = IStart + 1
                End If
            End If
            If Kin.Atype(I) <> 0 And Kin.Atype(I) <> 6 And Kin.Atype(I) <> 10 And Kin.Atype(I) <> -1 Then
                Kin.Amee(I) = RoundNum(Kin.Amee(I) * Tsmeres, 0)
            End If
        Next I
        ' Totals Amee over the used rows. If rounding made that total differ from Kmee(0)+Kmee(1),
        ' the whole difference goes to the first used row with a nonzero Amee: two rows of 333
        ' against a total of 667 make the first one 334.
        Mypoloipo = 0
        For I = 0 To 59
            If Kin.Atype(I) <> -1 Then
                Mypoloipo = Mypoloipo + Kin.Amee(I)
            End If
        Next I
        If Mypoloipo <> Kin.Kmee(0) + Kin.Kmee(1) Then
            For I = 0 To 59
                If Kin.Atype(I) <> -1 And Kin.Amee(I) <> 0 Then
                    Kin.Amee(I) = Kin.Amee(I) + Kin.Kmee(0) + Kin.Kmee(1) - Mypoloipo
                    Exit For
                End If
            Next I
        End If
        ' Παραπάνω Υπολογισμός Κράτησης σε Περίπτωση Μερικής Απασχόλησης
        ' Κατ' Αναλογία Ημερών
    End Sub
    ''' <summary>
    ''' Computes KeisfAll, the part of the banded contribution still due after subtracting
    ''' SumEisfAll. Band thresholds are prorated by SumMon over IergMonth, or over 120 for the
    ''' listed Kscode values. The period given by Ketos and Kmonth selects one of three schemes: a
    ''' single flat rate with a floor, the same rule with a six-band table, or a progressive rate
    ''' per slice. The result is never negative.
    ''' </summary>
    Private Sub CalcEisfAll(ByRef Kin As Lbprog.Kinrec)
        Dim MaxAllp(3, 1) As Integer, EisfPerc(3) As Single, MinAllk(5, 1) As Integer, EisfPercK(5) As Single, YpaxresG(5) As Integer, EisfpercG(5) As Single
        Dim SumValid As Boolean, Mixanr As Integer, SumHm As Integer
        Dim Mdate(1) As Date
        Dim Petra As Single
        ' Iproslipsi(0) is read as yyyymmdd. SumValid holds for Iekath 1 or 3, or for 2, 4 and 5
        ' when hiring fell before Ketos or on its first day; otherwise SumMon is overwritten
        ' below.
        SumValid = (Kin.Iekath = 1 Or Kin.Iekath = 3 Or ((Kin.Iekath = 2 Or Kin.Iekath = 4 Or Kin.Iekath = 5) And _
                    (Val(Mid(Kin.Iproslipsi(0), 1, 4)) < Kin.Ketos Or (Val(Mid(Kin.Iproslipsi(0), 1, 4)) = Kin.Ketos And _
                    Mid(Kin.Iproslipsi(0), 5, 4) = "0101"))))
        MaxAllp(0, 0) = 1200000 + 100 : MaxAllp(0, 1) = 1200000 + 99 : EisfPerc(0) = 1 '[0-1.200 , 98,99%=9.999 €  ]
        MaxAllp(1, 0) = 2000000 + 100 : MaxAllp(1, 1) = 1980000 + 98 : EisfPerc(1) = 2 '[1.201-2.000 , 98,00%=19.600 €]
        MaxAllp(2, 0) = 5000000 + 100 : MaxAllp(2, 1) = 4900000 + 97 : EisfPerc(2) = 3 '[2.001-5.000 , 97,00%=48.500 €]
        MaxAllp(3, 0) = 10000000 + 100 : MaxAllp(3, 1) = 9700000 + 96 : EisfPerc(3) = 4 '[5.001-10.000 , 96,00%=93.600 €]
        MinAllk(0, 0) = 1200000 + 100 : MinAllk(0, 1) = 1200000 + 99 : EisfPercK(0) = 0.7
        MinAllk(1, 0) = 2000000 + 100 : MinAllk(1, 1) = 1986000 + 98 : EisfPercK(1) = 1.4
        MinAllk(2, 0) = 3000000 + 100 : MinAllk(2, 1) = 2958000 + 97 : EisfPercK(2) = 2
        MinAllk(3, 0) = 5000000 + 100 : MinAllk(3, 1) = 4900000 + 97 : EisfPercK(3) = 4
        MinAllk(4, 0) = 10000000 + 100 : MinAllk(4, 1) = 9600000 + 95 : EisfPercK(4) = 6
        MinAllk(5, 0) = 50000000 + 100 : MinAllk(5, 1) = 47000000 + 93 : EisfPercK(5) = 8
        YpaxresG(0) = 1200000 : EisfpercG(0) = 2.2 '[0-1.200 ,   2,20%=26,4€  ]
        YpaxresG(1) = 2000000 : EisfpercG(1) = 5 + 0 '[1.201-2.000 ,   5,00%=100,00€]
        YpaxresG(2) = 3000000 : EisfpercG(2) = 6.5 + 0 '[2.001-4.000 ,   6,50%=195,00€]
        YpaxresG(3) = 4000000 : EisfpercG(3) = 7.5 '[4.001-6.500 ,   7,50%=375,00€]
        YpaxresG(4) = 6500000 : EisfpercG(4) = 9 '[6.501-22.000, 9,0%=675,0€]
        YpaxresG(5) = 22000000 : EisfpercG(5) = 10 '[22.001 και πάνω     , 10,0%=225,00€]
        ' From the year tested here onward, the four flat rates of the first scheme are multiplied
        ' by 0.7, so 4 becomes 2.8.
        If Kin.Ketos >= 2015 Then
            For I = 0 To 3
                EisfPerc(i) = EisfPerc(i) * 0.7
            Next i
        End If
        ' When SumValid is false, SumMon becomes 5 for Kapod 1 or 3 and 10 otherwise, and that
        ' value drives the proration below.
        If SumValid = False Then
            If Kin.Kapod = 1 Or Kin.Kapod = 3 Then Kin.SumMon = 5 Else Kin.SumMon = 10
        End If
        '                        ********************************************************************************
        For I = 0 To 3
            If Kin.Kscode = "0121" Or Kin.Kscode = "0183" Or Kin.Kscode = "0186" Or Kin.Kscode = "0187" Or Kin.Kscode = "0190" Or Kin.Kscode = "0998" Then
                ' ΚΑΘΗΓΗΤΕΣ
                MaxAllp(I, 0) = RoundNum(MaxAllp(I, 0) * (Kin.SumMon / 120),0)
                MaxAllp(I, 1) = RoundNum(MaxAllp(I, 1) * (Kin.SumMon / 120),0)
            Else
                ' Scales each threshold to the covered share of the reference period: SumMon 60
                ' with IergMonth 120 halves it, so 1200100 becomes 600050.
                MaxAllp(I, 0) = RoundNum(MaxAllp(I, 0) * (CDbl(Kin.SumMon) / Kin.IergMonth),0)
                MaxAllp(I, 1) = RoundNum(MaxAllp(I, 1) * (CDbl(Kin.SumMon) / Kin.IergMonth),0)
            End If
        Next I
        For I = 0 To 5
            If Kin.Kscode = "0121" Or Kin.Kscode = "0183" Or Kin.Kscode = "0186" Or Kin.Kscode = "0187" Or Kin.Kscode = "0190" Or Kin.Kscode = "0998" Then
                ' ΚΑΘΗΓΗΤΕΣ
                MinAllk(I, 0) = RoundNum(MinAllk(I, 0) * (Kin.SumMon / 120),0)
                MinAllk(I, 1) = RoundNum(MinAllk(I, 1) * (Kin.SumMon / 120),0)
                YpaxresG(I) = RoundNum(YpaxresG(I) * (Kin.SumMon / 120),0)
            Else
                MinAllk(I, 0) = RoundNum(MinAllk(I, 0) * (CDbl(Kin.SumMon) / Kin.IergMonth),0)
                MinAllk(I, 1) = RoundNum(MinAllk(I, 1) * (CDbl(Kin.SumMon) / Kin.IergMonth),0)
                YpaxresG(I) = RoundNum(YpaxresG(I) * (CDbl(Kin.SumMon) / Kin.IergMonth), 0)
            End If
        Next I
        '                        ====================================================================================
        Mixanr = Kin.SumApod + Kin.KapodTakt
        If Kin.Iekath = 5 Then Mixanr = RoundNum(Mixanr / 2,0)
        Kin.KeisfAll = 0
        If Kin.Ketos <= 2014 Or (Kin.Ketos = 2015 And Kin.Kmonth <= 6) Then
            ' Scans the bands from the top and applies only the first whose threshold is below
            ' Mixanr, charging its rate on the whole amount minus what was already withheld. The
            ' second column acts as a floor: if the amount left after the contribution would fall
            ' under it, the contribution shrinks to Mixanr minus the floor minus SumEisfAll.
            For I = 3 To 0 Step -1
                SumHm = MaxAllp(I, 0)
                If SumHm < Mixanr Then
                    Kin.KeisfAll = Mixanr * EisfPerc(I) / 100 - Kin.SumEisfAll
                    If Mixanr - Kin.SumEisfAll - Kin.KeisfAll < MaxAllp(I, 1) Then Kin.KeisfAll = Mixanr - MaxAllp(I, 1) - Kin.SumEisfAll
                    If Kin.KeisfAll < 0 Then Kin.KeisfAll = 0
                    Exit For
                End If
            Next I
        End If
        If (Kin.Ketos = 2015 And Kin.Kmonth >= 7) Or (Kin.Ketos = 2016 And Kin.Kmonth <= 4) Then
            ' Applies the same single-band rule with the six-band MinAllk table and the EisfPercK
            ' rates.
            For I = 5 To 0 Step -1
                SumHm = MinAllk(I, 0)
                If SumHm < Mixanr Then
                    Kin.KeisfAll = Mixanr * EisfPercK(I) / 100 - Kin.SumEisfAll
                    If Mixanr - Kin.SumEisfAll - Kin.KeisfAll < MinAllk(I, 1) Then Kin.KeisfAll = Mixanr - MinAllk(I, 1) - Kin.SumEisfAll
                    If Kin.KeisfAll < 0 Then Kin.KeisfAll = 0
                    Exit For
                End If
            Next I
            End If
        ' VB's And binds tighter than Or, so the two years named here are excluded unless
        ' GlComp.Ckad(0) or CnomMorf matches one of the listed values. If no branch applies,
        ' KeisfAll stays zero.
        If (Kin.Ketos = 2016 And Kin.Kmonth >= 5) Or (Kin.Ketos >= 2017 And (Kin.Ketos<>2021 and Kin.Ketos<>2022 Or
            GlComp.Ckad(0) = "4104" Or GlComp.CnomMorf="Ν.Π.Δ.Δ." or GlComp.CnomMorf="Ν.Π.Ι.Δ.")) Then
            ' Charges each slice above a threshold at that band's rate, then lowers Mixanr to the
            ' threshold. Unscaled, Mixanr 2500000 gives 500000 at 5% = 25000 plus 800000 at 2.2% =
            ' 17600, a total of 42600; income up to YpaxresG(0) is not charged.
            For I = 5 To 0 Step -1
                SumHm = YpaxresG(I)
                If SumHm < Mixanr Then
                    Kin.KeisfAll = Kin.KeisfAll + ((Mixanr - SumHm) * EisfpercG(I)) / 100
                    Mixanr = SumHm
                    End If
            Next I
            Kin.KeisfAll = Kin.KeisfAll - Kin.SumEisfAll
        End If
        ' In this setup the contribution is rescaled by the months actually employed within Ketos,
        ' divided by 14. Dates stored as yyyymmdd are rebuilt as day/month/year for CDate and
        ' clamped to the year. A whole year gives 364/30 = 12.13 months, so the amount is
        ' multiplied by about 0.867. If either date is empty, the amount is unchanged.
        If Kin.Orism = 1 And Kin.IergMonth = 140 And ((Kin.Ketos = 2016 And Kin.Kmonth >= 5) Or Kin.Ketos > 2016) Then
            Petra = 0
            If Kin.Iproslipsi(0) <> "" And Kin.Iapoxorisi(0) <> "" Then
                Mdate(0) = CDate(Mid(Kin.Iapoxorisi(0), 7, 2) & "/" & Mid(Kin.Iapoxorisi(0), 5, 2) & "/" & Mid(Kin.Iapoxorisi(0), 1, 4))
                Mdate(1) = CDate(Mid(Kin.Iproslipsi(0), 7, 2) & "/" & Mid(Kin.Iproslipsi(0), 5, 2) & "/" & Mid(Kin.Iproslipsi(0), 1, 4))
                If Year(Mdate(0)) > Kin.Ketos Then Mdate(0) = CDate("31/12/" & Kin.Ketos)
                If Year(Mdate(1)) < Kin.Ketos Then Mdate(1) = CDate("01/01/" & Kin.Ketos)
                Petra = (Mdate(0).ToOADate - Mdate(1).ToOADate) / 30
                If Petra <> 0 Then Kin.KeisfAll = RoundNum(Kin.KeisfAll * Petra / 14,0)
            End If
        End If
        If Kin.KeisfAll <= 0 Then Kin.KeisfAll = 0
    End Sub
    ''' <summary>
    ''' For each of the 12 slots whose Ktameio is "0001", LoadKinTam reloads that slot first. In the
    ''' later period, when the IeisfTekm, Ifull and Iplhres flags match, such slots with a package
    ''' and nonzero first two rates get Kpaket replaced by the DecPak value found in IkaPak, and
    ''' 4200 or 4800 added to each of the four Kposost columns. Dpaket is then replaced the same
    ''' way, looked up on its own whether or not the first lookup matched.
    ''' </summary>
    Private Sub ChkKinTam(ByRef Kin As Lbprog.Kinrec)
        Dim RsKin As New Recordset
        Dim I As Byte
        For I = 0 To 11
            If Kin.Ktameio(I) = "0001" Then LoadKinTam(Kin, I)
        Next I
        ' And binds tighter than Or here: either IeisfTekm is 1 with Ifull 0, or IeisfTekm is 0
        ' with Ifull or Iplhres equal to 0.
        If ((Kin.Ketos = 2020 And Kin.Kmonth >= 6) Or Kin.Ketos > 2020) And (Kin.IeisfTekm = 1 And Kin.Ifull = 0 Or _
                    (Kin.IeisfTekm = 0 And (Kin.Ifull = 0 Or Kin.Iplhres = 0))) Then
            For I = 0 To 11
                If VB.Trim(Kin.Kpaket(I)) <> "" And Kin.Ktameio(I) = "0001" And Kin.Kposost(I, 0) <> 0 And Kin.Kposost(I, 1) <> 0 Then
                    ' Quotes are doubled before the SQL is built. The keyset cursor gives a usable
                    ' RecordCount, and the Recordset is closed after each lookup so it can be
                    ' reopened. With no matching row, Kpaket and Kposost stay unchanged.
                    RsKin.Open("Select DecPak From IkaPak Where FullPak='" & Replace(VB.Trim(Kin.Kpaket(I)), "'", "''") & "'", _
                                    MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                    If RsKin.RecordCount > 0 Then
                        Kin.Kpaket(I) = RsKin.Fields(0).Value
                        Kin.Kposost(I, 0) = Kin.Kposost(I, 0) + 4200
                        Kin.Kposost(I, 1) = Kin.Kposost(I, 1) + 4800
                        Kin.Kposost(I, 2) = Kin.Kposost(I, 2) + 4200
                        Kin.Kposost(I, 3) = Kin.Kposost(I, 3) + 4800
                    End If
                    RsKin.Close()
                    RsKin.Open("Select DecPak From IkaPak Where FullPak='" & Replace(VB.Trim(Kin.Dpaket(I)), "'", "''") & "'", _
                                    MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                    If RsKin.RecordCount > 0 Then
                        Kin.Dpaket(I) = RsKin.Fields(0).Value
                    End If
                    RsKin.Close()
                End If
            Next I
        End If
    End Sub
    ''' <summary>
    ''' Builds the paid amount for the month. Khmeres and Dhmer count days in thousandths, and a
    ''' 31-day month is capped at 30000 so it counts as 30 days.
    ''' </summary>
    Private Sub CalcNayft(ByRef Kin As Lbprog.Kinrec, ByVal CalcType As Byte, ByVal Anadr As Boolean, ByVal ShowMess As Boolean)
        Dim Dhmer As Long
        Dhmer = (GetMaxMonthDay(Kin.Ketos, Kin.Kmonth) * 1000)
        If Dhmer = 31000 Then Dhmer = 30000
        If CalcType = 1 Or CalcType = 3 Then
            If Kin.Khmeres >= Dhmer Then
                Kin.Kmisthos = Kin.IergApod
                WapodEis(0) = Kin.IergTtekm : If WapodEis(0) = 0 Then WapodEis(0) = Kin.Kmisthos
            Else
                ' Missing days are deducted at 1/30 of the monthly amount even in shorter months.
                ' In a 28-day month with Khmeres 20000 and IergApod 900000, 8000/30000 of it
                ' (240000) is removed, leaving 660000. WapodEis(0) is prorated the same way from
                ' IergTtekm and falls back to Kmisthos when that gives zero.
                Kin.Kmisthos = Kin.IergApod - RoundNum(Kin.IergApod * ((Dhmer - Kin.Khmeres) / 30000),0)
                WapodEis(0) = Kin.IergTtekm - RoundNum(Kin.IergTtekm * ((Dhmer - Kin.Khmeres) / 30000),0) : If WapodEis(0) = 0 Then WapodEis(0) = Kin.Kmisthos
            End If
        End If
        ' CalcType 2 skips CalcRestTameia and keeps whatever Kmisthos already held; types other
        ' than 1 and 3 also skip the proration above.
        If CalcType <> 2 Then CalcRestTameia(Kin, 0)
        ' KapodTakt adds the extras and subtracts the first column of KergazAx for all 12 slots;
        ' Kfmy(0) is then KapodTakt times IsyntFmy/10000.
        Kin.KapodTakt = Kin.Kmisthos + Kin.KprosDoro + Kin.Kprim + Kin.Kanadrom
        For I = 0 To 11
            Kin.KapodTakt = Kin.KapodTakt - Kin.KergazAx(I, 0)
        Next I
        Kin.Kfmy(0) = RoundNum(Kin.KapodTakt * (Kin.IsyntFmy / 10000),0)
    End Sub
    ''' <summary>
    ''' Adds to AdHm and EaHm the day counts, in thousandths, that records from the first three
    ''' months of year Etos+1 draw from the balances GetPrevYpolEaAd returns for that year. AdHm and
    ''' EaHm are not reset here, so callers must initialise them. Records are consumed in month and
    ''' Kapod order until each balance reaches zero. With both balances zero, it returns before
    ''' querying.
    ''' </summary>
    Public Sub GetMetafAdEa(ByVal Ccode As String, ByVal Ecode As String, ByVal Etos As Integer, ByRef AdHm As Long, ByRef EaHm As Long)
        Dim RsKin As New Recordset
        Dim SqlCom As String
        Dim Kin As Lbprog.Kinrec
        Dim Hmeresw(1) As Integer
        Kin.Initialize()
        Dim Hmeres As long
        Dim AdHmYpol as long
        Dim EaHmYpol as long
        Dim AdHmOther As Long
        Dim EaHmOther As Long
        Call GetPrevYpolEaAd(Ccode, Ecode, Etos + 1, AdHmYpol, EaHmYpol, AdHmOther, EaHmOther)
        If AdHmYpol = 0 and EaHmYpol = 0 Then Exit Sub
        ' Ergaz.* comes before the five Kins columns, so those are read below by position counted
        ' from the end of the field list.
        SqlCom = "Select Ergaz.*,Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod From Kins" & _
                 " Inner Join Ergaz On Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode" & _
                 " Where Kins.Kapod In (3,4,6,7) And Kins.Ketos=" & Etos + 1 & " And Kins.Kmonth<=3" & _
                 " And Kins.Ccode='" & Replace(Ccode, "'", "''") & "' And Kins.Ecode='" & Replace(Ecode, "'", "''") & "'" & _
                 " Order By Kins.Ccode,Kins.Ecode,Kins.Kmonth,Kins.Kapod"
        RsKin.Open(SqlCom, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If RsKin.RecordCount > 0 Then
            ' LoadDtComp is switched to the next year while records load and restored to Etos
            ' afterwards; this happens only when rows exist.
            LoadDtComp(Ccode, Etos + 1)
            Do While Not RsKin.EOF
                Kin.Ccode=RsKin.Fields(RsKin.Fields.Count-5).Value
                Kin.Ecode=RsKin.Fields(RsKin.Fields.Count-4).Value
                Kin.Ketos=RsKin.Fields(RsKin.Fields.Count-3).Value
                Kin.Kmonth=RsKin.Fields(RsKin.Fields.Count-2).Value
                Kin.Kapod=RsKin.Fields(RsKin.Fields.Count-1).Value
                Call LoadKinKin(Kin, False, False, True, True, False, False, False, False)
                CalcKinSums(Kin)
                Select Case Kin.Kapod
                    ' Khmeres is already in thousandths, so it is used as is.
                    Case 3 ' ΕΑΡ
                        Hmeres = Kin.Khmeres
                        ' Each case takes the smaller of its days and the remaining balance. With
                        ' 5000 left, 3000 leaves 2000; a following 4000 is cut to 2000, and every
                        ' later record adds 0.
                        If Hmeres < EaHmYpol  Then
                            EaHmYpol  = EaHmYpol  - Hmeres
                        Else
                            Hmeres = EaHmYpol
                            EaHmYpol  = 0
                        End If
                        EaHm = EaHm + Hmeres
                    Case 6 ' ΑΔΕΙΕΣ
                        ' Leave days come from CalcHmAdeias, divided by 4 when IadEidSk is 1. Calc
                        ' type 2 instead derives whole days from Khmeres at 1200 per day when
                        ' Ipenth is set and 1000 otherwise. Either result is then scaled back by
                        ' 1000.
                        If Kin.IcalcType<>2 Then
                            CalcHmAdeias(Kin, False, True,Hmeresw)
                            Hmeres = RoundNum(IIf(Kin.IadEidSk = 1, Hmeresw(1) / 4, Hmeresw(1)),0)
                        Else
                            If Kin.Ipenth = True Then
                                Hmeres = RoundNum(IIf(Kin.IadEidSk = 1, Kin.Khmeres / 4800, Kin.Khmeres / 1200),0)
                            Else
                                Hmeres = RoundNum(IIf(Kin.IadEidSk = 1, Kin.Khmeres / 4000, Kin.Khmeres / 1000),0)
                            End If
                        End If
                        Hmeres = Hmeres * 1000
                        If Hmeres < AdHmYpol  Then
                            AdHmYpol  = AdHmYpol  - Hmeres
                        Else
                            Hmeres = AdHmYpol
                            AdHmYpol  = 0
                        End If
                        AdHm = AdHm + Hmeres
                    Case Else 'ΑΔ
                        ' Math.Round without digits rounds halves to even, so 2500 thousandths
                        ' give 2 days and 3500 give 4.
                        If Kin.Ipenth = True Then
                            Hmeres = Math.Round(Math.Round(Kin.Khmeres / 1200, 3))
                        Else
                            Hmeres = Math.Round(Math.Round(Kin.Khmeres / 1000, 3))
                        End If
                        Hmeres = Hmeres * 1000
                        If Hmeres < AdHmYpol  Then
                            AdHmYpol  = AdHmYpol  - Hmeres
                        Else
                            Hmeres = AdHmYpol
                            AdHmYpol  = 0
                        End If
                        AdHm = AdHm + Hmeres
                End Select
                RsKin.MoveNext()
            Loop
            LoadDtComp(Ccode, Etos)
        End If
        RsKin.Close()
    End Sub
End Module
