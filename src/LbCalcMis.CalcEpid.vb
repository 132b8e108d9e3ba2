' Computes the supplementary amounts for one record passed by reference and writes them back into
' its Ksposo and KepidAxia arrays. CalcEpid works in fixed stages. It fills Ksposo for columns 1
' to 28 from the rates in Ksepidomata, picking a formula by the letter in Kstype. It then applies
' the "Υ" columns as a share of the running totals and builds the five KepidAxia entries. Last, it
' turns type 3 entries into a top-up over everything else. The totals in Sunor and the figure Apod
' carry results from each stage to the next, so the stages must run in this order.
Partial Module LbCalcMis

    Private Sub CalcEpid(ByRef Kin As Lbprog.Kinrec, ByVal CalcType As Byte)
        Dim Rs2 As New ADODB.Recordset
        Dim Axia01 As Long
        ' Sunor(0) totals column 0 of Ksposo and the values built on Kmisthos. Sunor(1) totals
        ' column 1 and the values built on Kaxia3 plus Kepidoma. The type 3 entries at the end are
        ' reduced by both totals.
        Dim Sunor() As Integer = {0, 0}
        Dim Hmer As Byte
        Dim HmerSum As Integer
        ' Apod starts from Apodoxes and gains or loses each column's rate as the columns are
        ' processed. After the hourly conversion near the end, type 4 entries are multiplied by
        ' it.
        Dim Apod As Single
        '
        ' ΥΠΟΛΟΓΙΣΜΟΣ ΕΠΙΜΕΛΕΙΑΣ ΠΑΡΟΧΗ
        '
        Apod = Apodoxes
        'πάμε 28η στηλη
        I = 1
        Do
            Kin.Ksposo(I - 1, 0) = 0
            Kin.Ksposo(I - 1, 1) = 0
            ' And binds tighter than Or in Visual Basic. So this test passes whenever Kapod is 0
            ' or above 4, whatever Kscode, Kspin and IactSymb hold. Otherwise it needs a non-blank
            ' Kscode and Kspin, IactSymb = 1 and a Kscode outside the listed codes.
            If Trim(Kin.Kscode) <> "" And Trim(Kin.Kspin) <> "" And Kin.IactSymb = 1 And ((Kin.Kscode <> "0074") And (Kin.Kscode <> "0183") And (Kin.Kscode <> "0186") And (Kin.Kscode <> "0187") And (Kin.Kscode <> "0190") And (Kin.Kscode <> "0998") Or Kin.Kapod = 0 Or Kin.Kapod > 4) Then
                If Mid(Kin.Ksepid, I + 1, 1) = "1" Then
                    ' The letter at this column's position selects the formula. A letter not
                    ' listed leaves both cells at zero. "Υ" columns are also left at zero here and
                    ' are priced in the second stage.
                    Select Case Mid(Kin.Kstype, I + 1, 1)
                        Case "Α", "Δ", "Τ"
                            'μετράμε για αποζημιώσεις
                            Apod = Apod + Kin.Ksepidomata(I)
                            If Kin.Kapod <> 5 Then
                                Select Case Kin.IypalOrom
                                    Case 0, 6 'Ημερήσιο
                                        ' In the daily case the rate is multiplied by Khmeres /
                                        ' 1000. For example, a rate of 500 with Khmeres = 22000
                                        ' gives 11000. Column 1 instead uses WdtAsth / 10.
                                        Kin.Ksposo(I - 1, 0) = RoundNum(Kin.Ksepidomata(I) * (Kin.Khmeres / 1000#), 0)
                                        Kin.Ksposo(I - 1, 1) = RoundNum(Kin.Ksepidomata(I) * WdtAsth / 10, 0)
                                        ' This 20% uplift needs all of these: IcalcType 0, Iplhres
                                        ' 0, IamoibTekm 0, Kapod 0 or above 4, and Ergasimes(Kin)
                                        ' other than 6.
                                        If Kin.IcalcType = 0 And Kin.Iplhres = 0 And (Kin.Kapod = 0 Or Kin.Kapod > 4) And Kin.IamoibTekm = 0 And Ergasimes(Kin) <> 6 Then
                                            Kin.Ksposo(I - 1, 0) = RoundNum(Kin.Ksposo(I - 1, 0) * 1.2, 0)
                                            Kin.Ksposo(I - 1, 1) = RoundNum(Kin.Ksposo(I - 1, 1) * 1.2, 0)
                                        End If
                                    Case 1 'Εβδομαδιαίο
                                        ' By default the weekly rate is spread over 25 days.
                                        ' Qualifying records use the count from CountHmerol
                                        ' instead. For Iplhres = 1 with Ifull = 0 that count is
                                        ' raised by 20% before it is stored back into the Byte
                                        ' Hmer.
                                        Hmer = 25
                                        'ΚΑΝΟΝΙΚΕΣ
                                        If Kin.IcalcType = 0 And (Kin.Iplhres = 0 Or Kin.Ifull = 0) And (Kin.Kapod = 0 Or Kin.Kapod = 3 Or Kin.Kapod > 4) And Ergasimes(Kin) <= 5 Then
                                            Hmer = CountHmerol(Kin)
                                            If Kin.Iplhres = 1 And Kin.Ifull = 0 Then
                                                Hmer = Hmer * 1.2
                                            End If
                                        End If
                                        ' With Hmer = 25 and Khmeres = 25000, the factor is 25000
                                        ' / 25000 = 1, so the full weekly rate is paid.
                                        Kin.Ksposo(I - 1, 0) = RoundNum(Kin.Ksepidomata(I) * (Kin.Khmeres / (CDbl(Hmer) * 1000)), 0)
                                        Kin.Ksposo(I - 1, 1) = RoundNum((Kin.Ksepidomata(I) * (WdtAsth)) / (CDbl(Hmer) * 10), 0)
                                        ' Records that are not full (Ifull = 0) and have a
                                        ' non-zero Iweek are scaled by Iweek / 5. For example,
                                        ' Iweek = 3 keeps 60% of both cells.
                                        If Kin.IcalcType = 0 And Kin.Ifull = 0 And (Kin.Kapod = 0 Or Kin.Kapod = 3 Or Kin.Kapod > 4) And Kin.Iweek <> 0 Then
                                            Kin.Ksposo(I - 1, 0) = RoundNum(Kin.Ksposo(I - 1, 0) * Kin.Iweek / 5#, 0)
                                            Kin.Ksposo(I - 1, 1) = RoundNum(Kin.Ksposo(I - 1, 1) * Kin.Iweek / 5#, 0)
                                        End If
                                    Case 2 'Ωριαίο
                                        ' In the hourly case the rate is scaled by Khour against
                                        ' IergHours. Column 1 uses WhrAsth in place of Khour.
                                        Kin.Ksposo(I - 1, 0) = RoundNum((Kin.Ksepidomata(I) * Kin.Khour) / CDbl(Kin.IergHours), 0)
                                        Kin.Ksposo(I - 1, 1) = RoundNum((Kin.Ksepidomata(I) * WhrAsth) / CDbl(Kin.IergHours), 0)
                                End Select
                            Else
                                ' When Kapod is 5, only column 0 is filled and column 1 stays
                                ' zero.
                                If Kin.IypalOrom <> 2 Then
                                    If Kin.IypalOrom = 0 Or CstApol = 0 Then
                                        ' From Ketos 2022, when IypalOrom is 0, the IIf factor is
                                        ' 22 instead of 1. For example, a rate of 10 with Khmeres
                                        ' = 1000 gives 220.
                                        Kin.Ksposo(I - 1, 0) = RoundNum(IIf(Kin.IypalOrom = 0 And Kin.Ketos >= 2022, 22, 1) * Kin.Ksepidomata(I) * (Kin.Khmeres / 1000), 0)
                                    Else
                                        ' This branch is reached when IypalOrom is not 0 and
                                        ' CstApol is non-zero. It pays twelve times the rate
                                        ' regardless of Khmeres.
                                        Kin.Ksposo(I - 1, 0) = RoundNum(IIf(Kin.IypalOrom = 0 And Kin.Ketos >= 2022, 22, 1) * Kin.Ksepidomata(I) * 12, 0)
                                    End If
                                Else
                                    Kin.Ksposo(I - 1, 0) = RoundNum((Kin.Ksepidomata(I) * Kin.Khour) / CDbl(Kin.IergHours), 0)
                                End If
                            End If
                        ' "Σ" columns pay the rate unchanged, except when Kapod is 5. In that case
                        ' the rate is prorated by Khmeres / 25000 when IypalOrom is not 1, and by
                        ' Khmeres / 1000 or a factor of 12 when it is 1.
                        Case "Σ"
                            Apod = Apod + Kin.Ksepidomata(I)
                            If Kin.Kapod <> 5 Then
                                Kin.Ksposo(I - 1, 0) = Kin.Ksepidomata(I)
                            Else
                                If Kin.IypalOrom <> 1 Then
                                    Kin.Ksposo(I - 1, 0) = RoundNum(Kin.Ksepidomata(I) * (Kin.Khmeres / 25000), 0)
                                Else
                                    If CstApol = 0 Then
                                        Kin.Ksposo(I - 1, 0) = RoundNum(Kin.Ksepidomata(I) * (Kin.Khmeres / 1000), 0)
                                    Else
                                        Kin.Ksposo(I - 1, 0) = RoundNum(Kin.Ksepidomata(I) * 12, 0)
                                    End If
                                End If
                            End If
                        Case "Π", "Μ", "Ξ", "Ρ"
                            ' The rate is taken whole when Ksypol flags this column or when
                            ' Ksepidomata(0) exceeds Apodoxes. Otherwise it is taken as the share
                            ' Ksepidomata(I) / Ksepidomata(0) of Apodoxes. "Ξ" subtracts from Apod
                            ' where the other letters add.
                            If Mid(Kin.Ksypol, I + 1, 1) = "1" Or Kin.Ksepidomata(0) > Apodoxes Then
                                If Mid(Kin.Kstype, I + 1, 1) = "Ξ" Then
                                    Apod = Apod - Kin.Ksepidomata(I)
                                Else
                                    Apod = Apod + Kin.Ksepidomata(I)
                                End If
                                Kin.Ksposo(I - 1, 0) = Kin.Ksepidomata(I)
                                Kin.Ksposo(I - 1, 1) = Kin.Ksepidomata(I)
                            Else
                                If Mid(Kin.Kstype, I + 1, 1) = "Ξ" Then
                                    Apod = Apod - RoundNum(CDbl(Kin.Ksepidomata(I)) / CDbl(Kin.Ksepidomata(0)) * Apodoxes, 0)
                                Else
                                    Apod = Apod + RoundNum(CDbl(Kin.Ksepidomata(I)) / CDbl(Kin.Ksepidomata(0)) * Apodoxes, 0)
                                End If
                                Kin.Ksposo(I - 1, 0) = RoundNum(Kin.Ksepidomata(I) / CDbl(Kin.Ksepidomata(0)) * Apodoxes, 0)
                                Kin.Ksposo(I - 1, 1) = RoundNum(Kin.Ksepidomata(I) / CDbl(Kin.Ksepidomata(0)) * Apodoxes, 0)
                            End If
                            ' The share is then re-expressed against Apodoxes. Column 0 is scaled
                            ' by Kmisthos and column 1 by Kaxia3 + Kepidoma. For example, with
                            ' Ksposo 100, Apodoxes 1000 and Kmisthos 5000, column 0 becomes 500.
                            Kin.Ksposo(I - 1, 0) = RoundNum(Kin.Ksposo(I - 1, 0) / CDbl(Apodoxes) * Kin.Kmisthos, 0)
                            Kin.Ksposo(I - 1, 1) = RoundNum(Kin.Ksposo(I - 1, 1) / CDbl(Apodoxes) * (Kin.Kaxia3 + Kin.Kepidoma), 0)
                            ' "Ξ" columns become negative, so they lower Sunor when added below.
                            If Mid(Kin.Kstype, I + 1, 1) = "Ξ" Then
                                Kin.Ksposo(I - 1, 0) = Kin.Ksposo(I - 1, 0) * -1
                                Kin.Ksposo(I - 1, 1) = Kin.Ksposo(I - 1, 1) * -1
                            End If
                    End Select
                    ' "Υ" columns stay out of Sunor here. They are percentages of Sunor and are
                    ' added after they are priced.
                    If Mid(Kin.Kstype, I + 1, 1) <> "Υ" Then
                        Sunor(0) = Sunor(0) + Kin.Ksposo(I - 1, 0)
                        Sunor(1) = Sunor(1) + Kin.Ksposo(I - 1, 1)
                    End If
                End If
            End If
            I = I + 1
        Loop Until I > 28
        '
        'ΥΠΟΛΟΓΙΣΜΟΣ ΠΟΣΩΝ ΓΙΑ ΕΠΙΜΕΛΗΤΕΣ
        '
        If Trim(Kin.Kscode) <> "" And Trim(Kin.Kspin) <> "" And Kin.IactSymb = 1 Then
            ' The base salary parts join the totals before the "Υ" percentages are taken. So those
            ' percentages apply to both the columns and the base.
            Sunor(0) = Sunor(0) + Kin.Kmisthos
            Sunor(1) = Sunor(1) + Kin.Kaxia3 + Kin.Kepidoma
            I = 1
            Do
                If Mid(Kin.Ksepid, I + 1, 1) = "1" And Mid(Kin.Kstype, I + 1, 1) = "Υ" Then
                    ' Ksepidomata here holds a rate in ten-thousandths: 500 raises Apod by 5% and
                    ' takes 5% of each Sunor total. Every "Υ" column reads the same Sunor values,
                    ' so one "Υ" column does not feed into another.
                    Apod = Apod * ((10000 + Kin.Ksepidomata(I)) / 10000)
                    Kin.Ksposo(I - 1, 0) = RoundNum(Sunor(0) * (Kin.Ksepidomata(I) / 10000), 0)
                    Kin.Ksposo(I - 1, 1) = RoundNum(Sunor(1) * (Kin.Ksepidomata(I) / 10000), 0)
                End If
                I = I + 1
            Loop Until I > 28
            ' A separate pass adds the "Υ" amounts only after all of them are computed. Adding
            ' them in the first loop would let later "Υ" columns compound on earlier ones.
            I = 1
            Do
                If Mid(Kin.Ksepid, I + 1, 1) = "1" And Mid(Kin.Kstype, I + 1, 1) = "Υ" Then
                    'συμμετέχει στο συνολικό
                    Sunor(0) = Sunor(0) + Kin.Ksposo(I - 1, 0)
                    Sunor(1) = Sunor(1) + Kin.Ksposo(I - 1, 1)
                End If
                I = I + 1
            Loop Until I > 28
        End If
        '
        '
        ' ΥΠΟΛΟΓΙΣΜΟΣ ΕΠΙΜΕΛΕΙΩΝ ΑΡΧΗΣ
        '
        '
        For I = 0 To 4
            ' Each entry is cleared unless KepType is 255 or Kapod is 5. This keeps any value a
            ' caller stored in those cases.
            If Kin.KepType(I) <> 255 And Kin.Kapod <> 5 Then
                Kin.KepidAxia(I) = 0
            End If
            ' An entry is built only when it has a non-zero KepPos and a code. It must also pass
            ' the KepAll and KepBebApod tests, which depend on Kapod. This same combined test
            ' recurs in the later stages.
            If Kin.KepPos(I) <> 0 And Kin.KepidCod(I) <> "" And (Kin.KepAll(I) = 1 Or Kin.KepAll(I) = 0 And Kin.Kapod <> 1 And Kin.Kapod <> 2 And Kin.Kapod <> 3 And Kin.Kapod <> 10 And Kin.Kapod <> 11) And (Kin.KepBebApod(I) = 1 Or Kin.KepBebApod(I) = 0 And (Kin.Kapod = 0 Or Kin.Kapod = 6)) Then
                Kin.KepidAxia(I) = 0
                For J = 0 To 4
                    ' KepVar holds up to five two-character component codes. Each code adds its
                    ' component into the entry's base before the KepPos percentage is applied.
                    If Trim(Mid(Kin.KepVar(I), J * 2 + 1, 2)) <> "" Then
                        Select Case Mid(Kin.KepVar(I), J * 2 + 1, 2)
                            Case "01" 'Μισθός
                                Kin.KepidAxia(I) = Kin.KepidAxia(I) + Kin.Kmisthos
                            Case "02" 'Υπερωρίες
                                Kin.KepidAxia(I) = Kin.KepidAxia(I) + Kin.Kaxia3
                                ' These sums read rows 0 to 28 of Ksposo, so the column amounts
                                ' from the first stage must already be final.
                                For Hmer = 0 To 28
                                    Kin.KepidAxia(I) = Kin.KepidAxia(I) + Kin.Ksposo(Hmer, 1)
                                Next
                            Case "03" 'Επίδομα μαθητείας
                                Kin.KepidAxia(I) = Kin.KepidAxia(I) + Kin.Kepidoma
                            Case "04" 'Προσ.απ.δοράς
                                Kin.KepidAxia(I) = Kin.KepidAxia(I) + Kin.KprosDoro
                            Case "05" 'Επιδ.προϊσ. (απο ΑΜ για υπολογ. αποζ.)
                                ' When CalcType is 3, Kprim is left out of "05" and "07".
                                If CalcType <> 3 Then
                                    Kin.KepidAxia(I) = Kin.KepidAxia(I) + Kin.Kprim
                                End If
                            Case "06" 'Φόροι κρατήσεις
                                ' Kaxia rows 0 to 11 are summed for "06". "07" adds the same rows,
                                ' plus both Ksposo columns and the base parts.
                                For Hmer = 0 To 11
                                    Kin.KepidAxia(I) = Kin.KepidAxia(I) + Kin.Kaxia(Hmer)
                                Next
                            Case "07" 'Επιδ.άδειας
                                Kin.KepidAxia(I) = Kin.KepidAxia(I) + Kin.Kmisthos + Kin.Kaxia3 + Kin.Kepidoma + Kin.KprosDoro
                                'προϊσχύ
                                If CalcType <> 3 Then
                                    Kin.KepidAxia(I) = Kin.KepidAxia(I) + Kin.Kprim
                                End If
                                For Hmer = 0 To 28
                                    Kin.KepidAxia(I) = Kin.KepidAxia(I) + Kin.Ksposo(Hmer, 0) + Kin.Ksposo(Hmer, 1)
                                    If Hmer <= 11 Then
                                        Kin.KepidAxia(I) = Kin.KepidAxia(I) + Kin.Kaxia(Hmer)
                                    End If
                                Next
                            Case "08" 'Αποζημιώσεις
                                For Hmer = 0 To 28
                                    Kin.KepidAxia(I) = Kin.KepidAxia(I) + Kin.Ksposo(Hmer, 0)
                                Next
                        End Select
                    End If
                Next J
                'Νέες παροχές κανονικές
                If Kin.KepAsf(I) = 0 And Kin.KepFmy(I) = 0 And Kin.KepTakt(I) = 0 And Kin.KepBebApod(I) = 0 Then
                    If Kin.Kapod = 0 Then
                        ' This branch applies only to entries with all four flags zero. When Kapod
                        ' is 0, it looks up the newest SymbRst row for the fixed Scode and Spin
                        ' with Setos not after Ketos. Any other Kapod leaves the entry at zero.
                        Rs2.Open("Select * From SymbRst Where Scode='0001' And Spin='03' And Saxia01=0 And Setos<=" & CStr(Kin.Ketos) & " Order By Scode,Spin,Setos,Smon", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                        If Rs2.RecordCount > 0 Then
                            Rs2.MoveLast()
                            Do
                                ' The walk starts at the last row and moves back until it finds an
                                ' earlier year or a month not after Kmonth. If it runs past the
                                ' first row, BOF stays true and the entry keeps the zero set
                                ' above.
                                If Rs2.Fields(2).Value < Kin.Ketos Or Rs2.Fields(3).Value <= Kin.Kmonth Then
                                    Exit Do
                                End If
                                Rs2.MovePrevious()
                            Loop Until Rs2.BOF = True
                        End If
                        If Not Rs2.BOF Then
                            ' The stored value in field 5 is divided by a number built from these
                            ' parts: 1 and 3 from the fixed codes, the digit at position 4 of
                            ' field 2, field 3, and one more.
                            Axia01 = Val("0001") + Val("03") + Val(Mid(Rs2.Fields(2).Value, 4, 1)) + Rs2.Fields(3).Value
                            Kin.KepidAxia(I) = Rs2.Fields(5).Value / (Axia01 + 1)
                        End If
                        Rs2.Close()
                        If Kin.KepidAxia(I) <> 0 Then
                            If Kin.IypalOrom <> 2 Then
                                If Kin.Iplhres = 0 Then
                                    ' For records with Iplhres 0, the value is scaled by hours
                                    ' times Ergasimes over 40. For example, 6 hours on 5 days
                                    ' gives 30 / 40 = 0.75.
                                    If Kin.Ihours <= 8 Then
                                        Kin.KepidAxia(I) = CInt(Kin.KepidAxia(I) * ((CByte(Kin.Ihours * Ergasimes(Kin))) / 40))
                                    Else
                                        Kin.KepidAxia(I) = CInt(Kin.KepidAxia(I) * ((Kin.Ihours - 8 + 0.5) * Ergasimes(Kin) / 40))
                                    End If
                                End If
                                ' As in the weekly column formula, the day divisor is 25 unless
                                ' CountHmerol applies.
                                Hmer = 25
                                If Kin.IcalcType = 0 And (Kin.Iplhres = 0 Or Kin.Ifull = 0) And (Kin.Kapod = 0 Or Kin.Kapod > 4) Then
                                    Hmer = CountHmerol(Kin)
                                End If
                                ' HmerSum adds the six KprAsth counts, times 100, to Khmeres. The
                                ' value is then prorated by HmerSum over Hmer × 1000.
                                HmerSum = Kin.Khmeres + (Kin.KprAsth(0) + Kin.KprAsth(1) + Kin.KprAsth(2) + Kin.KprAsth(3) + Kin.KprAsth(4) + Kin.KprAsth(5)) * 100
                                Kin.KepidAxia(I) = RoundNum((Kin.KepidAxia(I) / (CDbl(Hmer) * 1000)) * HmerSum, 0)
                            Else
                                Kin.KepidAxia(I) = RoundNum(Kin.KepidAxia(I) * (Kin.Khour / 166667), 0)
                            End If
                        End If
                    Else
                        Kin.KepidAxia(I) = 0
                    End If
                End If
                ' KepPos is in ten-thousandths, so 2500 keeps a quarter of the base built above.
                Kin.KepidAxia(I) = RoundNum((Kin.KepidAxia(I) / 10000) * Kin.KepPos(I), 0)
            End If
        Next I
        'ΩΡΟΜΙΣΘΙΑ ΤΗΣ ΑΠΟΔΟΧΗΣ ΜΕ ΤΟΥΣ ΩΡΕΣ
        If Kin.IergHours Then
            ' Apod becomes an hourly figure only when IergHours is non-zero, which avoids dividing
            ' by zero. Type 4 entries below multiply by the result.
            Apod = Math.Round((Apod * 10) / Kin.IergHours, 5)
        End If
        ' This stage runs for every entry with a code. Entries that passed the earlier test add
        ' percentages of other entries named in KepEpi. The rest are priced from KepPoso,
        ' IepidAxia, KepType and Kapod.
        For I = 0 To 4
            If Kin.KepidCod(I) <> "" Then 'Επίδικο
                If Kin.KepPos(I) <> 0 And (Kin.KepAll(I) = 1 Or Kin.KepAll(I) = 0 And Kin.Kapod <> 1 And Kin.Kapod <> 2 And Kin.Kapod <> 3 And Kin.Kapod <> 10 And Kin.Kapod <> 11) And (Kin.KepBebApod(I) = 1 Or Kin.KepBebApod(I) = 0 And (Kin.Kapod = 0 Or Kin.Kapod = 6)) Then
                    For J = 0 To 4
                        ' KepEpi holds up to five four-character codes, each matched against all
                        ' five KepidCod values. Entries are updated in index order, so a reference
                        ' to a later index sees that entry's value from the previous stage.
                        If Trim(Mid(Kin.KepEpi(I), J * 4 + 1, 4)) <> "" Then
                            For Hmer = 0 To 4
                                If Kin.KepidCod(Hmer) = Trim(Mid(Kin.KepEpi(I), J * 4 + 1, 4)) Then
                                    Kin.KepidAxia(I) = Kin.KepidAxia(I) + RoundNum((Kin.KepidAxia(Hmer) * Kin.KepPos(I)) / 10000, 0)
                                End If
                            Next
                        End If
                    Next
                Else
                    ' A KepType of 255 leaves the entry as it stands. Otherwise IepidAxia, when
                    ' non-zero, overrides KepPoso.
                    If Kin.KepType(I) <> 255 Then
                        If Kin.KepAll(I) = 1 Or Kin.KepAll(I) = 0 And Kin.Kapod <> 1 And Kin.Kapod <> 2 And Kin.Kapod <> 3 And Kin.Kapod <> 10 And Kin.Kapod <> 11 And (Kin.KepBebApod(I) = 1 Or Kin.KepBebApod(I) = 0 And (Kin.Kapod = 0 Or Kin.Kapod = 6)) Then
                            If Kin.KepPoso(I) <> 0 Then
                                Kin.KepidAxia(I) = Kin.KepPoso(I)
                            End If
                            If Kin.IepidAxia(I) <> 0 Then
                                Kin.KepidAxia(I) = Kin.IepidAxia(I)
                            End If
                        Else
                            Kin.KepidAxia(I) = 0
                        End If
                        If Kin.Kapod <> 5 Then
                            Select Case Kin.KepType(I)
                                Case 1
                                    Hmer = 25
                                    'ΚΑΝΟΝΙΚΕΣ
                                    If Kin.IcalcType = 0 And Kin.Iplhres = 0 And Kin.Ifull = 1 And Kin.IypalOrom = 1 Then
                                        If Kin.Kapod = 0 Or Kin.Kapod > 4 Then
                                            Hmer = CountHmerol(Kin)
                                        End If
                                    End If
                                    HmerSum = Kin.Khmeres + (Kin.KprAsth(0) + Kin.KprAsth(1) + Kin.KprAsth(2) + Kin.KprAsth(3) + Kin.KprAsth(4) + Kin.KprAsth(5)) * 100
                                    ' A non-zero KepMax caps the days. For example, a KepMax of 20
                                    ' limits HmerSum to 20000 even if Khmeres plus leave is 23000.
                                    If Kin.KepMax(I) <> 0 Then
                                        If HmerSum / 1000 > Kin.KepMax(I) Then
                                            HmerSum = Kin.KepMax(I) * 1000
                                        End If
                                    End If
                                    If Kin.KepAll(I) = 1 Or Kin.KepAll(I) = 0 And Kin.Kapod <> 1 And Kin.Kapod <> 2 And Kin.Kapod <> 3 And Kin.Kapod <> 10 And Kin.Kapod <> 11 And (Kin.KepBebApod(I) = 1 Or Kin.KepBebApod(I) = 0 And (Kin.Kapod = 0 Or Kin.Kapod = 6)) Then
                                        Kin.KepidAxia(I) = RoundNum(((Kin.KepidAxia(I) / (CDbl(Hmer) * 1000)) * HmerSum), 0)
                                    Else
                                        Kin.KepidAxia(I) = 0
                                    End If
                                Case 4
                                    If Kin.KepAll(I) = 1 Or Kin.KepAll(I) = 0 And Kin.Kapod <> 1 And Kin.Kapod <> 2 And Kin.Kapod <> 3 And Kin.Kapod <> 10 And Kin.Kapod <> 11 And (Kin.KepBebApod(I) = 1 Or Kin.KepBebApod(I) = 0 And (Kin.Kapod = 0 Or Kin.Kapod = 6)) Then
                                        ' Type 4 entries are per-hour rates, priced by the hourly
                                        ' Apod computed above.
                                        Kin.KepidAxia(I) = RoundNum((Kin.KepidAxia(I) * Apod), 0)
                                    Else
                                        Kin.KepidAxia(I) = 0
                                    End If
                            End Select
                        Else
                            If Kin.KepPoso(I) <> 0 Or Kin.IepidAxia(I) <> 0 Then
                                If Kin.IypalOrom = 1 Then
                                    If CstApol = 0 Then
                                        Kin.KepidAxia(I) = RoundNum(Kin.KepidAxia(I) * (Kin.Khmeres / 1000), 0)
                                    Else
                                        Kin.KepidAxia(I) = RoundNum(Kin.KepidAxia(I) * ((Kin.Khmeres - CstMon) / 1000), 0)
                                    End If
                                Else
                                    ' From Ketos 2022, the divisor drops from 25000 to 1000 for
                                    ' records not paid under IypalOrom 1. KepType 1 entries also
                                    ' take the 0.88 factor.
                                    If Kin.Ketos < 2022 Then
                                        Kin.KepidAxia(I) = RoundNum(Kin.KepidAxia(I) * (Kin.Khmeres / 25000), 0)
                                    Else
                                        If Kin.KepType(I) <> 1 Then
                                            Kin.KepidAxia(I) = RoundNum(Kin.KepidAxia(I) * (Kin.Khmeres / 1000), 0)
                                        Else
                                            Kin.KepidAxia(I) = RoundNum(Kin.KepidAxia(I) * 0.88 * (Kin.Khmeres / 1000), 0)
                                        End If
                                    End If
                                End If
                                If Kin.KepType(I) = 4 Then
                                    Kin.KepidAxia(I) = RoundNum(Kin.KepidAxia(I) * Apod, 0)
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Next
        ' Every entry with a code except type 3 joins Sunor(0). This must finish before the next
        ' loop, which subtracts the totals.
        For I = 0 To 4
            If Kin.KepidCod(I) <> "" And Kin.KepType(I) <> 3 Then
                Sunor(0) = Sunor(0) + Kin.KepidAxia(I)
            End If
        Next
        For I = 0 To 4
            If Kin.KepidCod(I) <> "" And Kin.KepType(I) = 3 Then
                If Kin.Kapod <> 5 Then
                    ' Type 3 entries are prorated over 25 days, including the six KprAsth counts.
                    ' They keep only the part above both Sunor totals, and a shortfall leaves zero
                    ' instead of a negative amount.
                    Kin.KepidAxia(I) = RoundNum((Kin.KepidAxia(I) / 25000) * (Kin.Khmeres + (Kin.KprAsth(0) + Kin.KprAsth(1) + Kin.KprAsth(2) + Kin.KprAsth(3) + Kin.KprAsth(4) + Kin.KprAsth(5)) * 100), 0)
                    Kin.KepidAxia(I) = Kin.KepidAxia(I) - Sunor(0) - Sunor(1)
                    If Kin.KepidAxia(I) < 0 Then
                        Kin.KepidAxia(I) = 0
                    End If
                Else
                    If Kin.KepAll(I) = 1 Or Kin.KepAll(I) = 0 And Kin.Kapod <> 1 And Kin.Kapod <> 2 And Kin.Kapod <> 3 And Kin.Kapod <> 10 And Kin.Kapod <> 11 And (Kin.KepBebApod(I) = 1 Or Kin.KepBebApod(I) = 0 And (Kin.Kapod = 0 Or Kin.Kapod = 6)) Then
                        ' When Kapod is 5, type 3 entries are not prorated but are still reduced
                        ' by both totals and floored at zero.
                        Kin.KepidAxia(I) = Kin.KepidAxia(I) - Sunor(0) - Sunor(1)
                        If Kin.KepidAxia(I) < 0 Then
                            Kin.KepidAxia(I) = 0
                        End If
                    Else
                        Kin.KepidAxia(I) = 0
                    End If
                End If
            End If
        Next
    End Sub

End Module
