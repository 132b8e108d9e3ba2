' Works out, for one Kinrec passed by reference, how many days and hours in its six
' KdtAsth/KhrAsth slots remain after a ceiling and a deduction, and leaves day and hour totals in
' the module-level WdtAsth and WhrAsth. CalcAsth copies the record's slots into working arrays. It
' then either runs CalcTwo_CalcAsth for Pos 0 and 1 and trims the twelve-entry DaysYear table
' itself, or passes the arrays to CalcOne_CalcAsth. Both routes get their ceiling from
' CalcMax_CalcAsth, which counts months since the date in Iproslipsi(0). Slots 0 to 2 with Kcovid
' 2 are left out of this and handled afterwards by CalcCovid_CalcAsth, before CalcAsth scales
' hours, halves slots 3 to 5 and writes the results back into the record.
Partial Module LbCalcMis

    ''' <summary>
    ''' O2M/O2H keep each slot's original days and hours, and WorkDtAsth/WorkHrAsth hold the values
    ''' being reduced; their difference feeds Khmeres and Khour at the end. MaxAsth starts at 0 and
    ''' stays 0 unless CalcType is 1, because only then does CalcMax_CalcAsth run.
    ''' </summary>
    Private Sub CalcAsth(ByRef Kin As Lbprog.Kinrec, CalcType As Byte, ShowMess As Boolean)
        Dim O2M(5) As Integer, O2H(5) As Integer
        Dim MaxAsth As Short, RstDays As Short
        Dim Pos As Byte
        Dim WorkDtAsth(5) As Long, WorkHrAsth(5) As Long
        Dim WdtTemp As Integer
        ' WdtAsth and WhrAsth are module-level and the helpers add to them, so they must be zeroed
        ' before any helper runs.
        WdtAsth = 0 : WhrAsth = 0 : WdtTemp = 0
        For I = 0 To 5
            If I <= 2 Then
                ' Slots 0 to 2 with Kcovid 2 stay zero here and are loaded later by
                ' CalcCovid_CalcAsth, so the normal limits never count them.
                If Kin.Kcovid(CInt(I)) <> 2 Then '00161 2021-03-30
                    O2M(I) = Kin.KdtAsth(I) : O2H(I) = Kin.KhrAsth(I)
                    WorkDtAsth(I) = Kin.KdtAsth(I) : WorkHrAsth(I) = Kin.KhrAsth(I)
                End If
            Else
                O2M(I) = Kin.KdtAsth(I) : O2H(I) = Kin.KhrAsth(I)
                WorkDtAsth(I) = Kin.KdtAsth(I) : WorkHrAsth(I) = Kin.KhrAsth(I)
            End If
        Next I

        ' With all six working slots at zero, the limit and deduction steps are skipped, though
        ' covid slots are still handled below.
        If WorkDtAsth(0) + WorkDtAsth(1) + WorkDtAsth(2) + WorkDtAsth(3) + WorkDtAsth(4) + WorkDtAsth(5) <> 0 Then
            ' Characters 1-4 and 5-6 of Iproslipsi(0) are read as a year and a month. For example,
            ' a year of 2020, a month of 03, Ketos 2022 and Kmonth 3 take this path.
            If Kin.Ketos >= 2019 And Val(Mid(Kin.Iproslipsi(0), 5, 2)) = Kin.Kmonth And Val(Mid(Kin.Iproslipsi(0), 1, 4)) < Kin.Ketos Then '00164 2021-06-10
                'Υπολογίσμος Περυσινις Ασθενειας 
                For Pos = 0 To 1
                    ' Pos 0 trims the even DaysYear entries and Pos 1 the odd ones, each against
                    ' the MaxAsth that CalcMax_CalcAsth gives for that Pos. MaxAsth is left
                    ' holding the Pos 1 value.
                    CalcTwo_CalcAsth(Kin, CalcType, Pos, MaxAsth, RstDays, ShowMess)
                Next
                ' Sums both entries of every pair, leaving out slots 0 to 2 whose Kcovid is not 0,
                ' and subtracts the last MaxAsth. Any excess is then taken only from the even
                ' entries, starting at slot 5.
                RstDays = CShort(IIf(Kin.Kcovid(0) = 0, Kin.DaysYear(0) + Kin.DaysYear(1), 0) + IIf(Kin.Kcovid(1) = 0, Kin.DaysYear(2) + Kin.DaysYear(3), 0) + IIf(Kin.Kcovid(2) = 0, Kin.DaysYear(4) + Kin.DaysYear(5), 0) + Kin.DaysYear(6) + Kin.DaysYear(7) + Kin.DaysYear(8) + Kin.DaysYear(9) + Kin.DaysYear(10) + Kin.DaysYear(11) - MaxAsth)
                If RstDays > 0 Then
                    For I = 5 To 0 Step -1
                        ' Unlike the trims in CalcTwo_CalcAsth, this loop does not skip slots by
                        ' Kcovid. A pair's KasthDt strings are cleared only once both entries are
                        ' zero.
                        If Kin.DaysYear(I * 2) > RstDays Then
                            Kin.DaysYear(I * 2) -= RstDays
                            Exit For
                        ElseIf Kin.DaysYear(I * 2) <> 0 Then
                            RstDays -= CShort(Kin.DaysYear(I * 2))
                            Kin.DaysYear(I * 2) = 0
                            If Kin.DaysYear(I * 2 + 1) = 0 Then
                                Kin.KasthDt(I * 2) = ""
                                Kin.KasthDt(I * 2 + 1) = ""
                            End If
                        End If
                    Next
                End If
                ' Each working slot is rebuilt from its DaysYear pair, so the trims made on
                ' DaysYear now reach the working days.
                WorkDtAsth(0) = Kin.DaysYear(0) + Kin.DaysYear(1)
                WorkDtAsth(1) = Kin.DaysYear(2) + Kin.DaysYear(3)
                WorkDtAsth(2) = Kin.DaysYear(4) + Kin.DaysYear(5)
                WorkDtAsth(3) = Kin.DaysYear(6) + Kin.DaysYear(7)
                WorkDtAsth(4) = Kin.DaysYear(8) + Kin.DaysYear(9)
                WorkDtAsth(5) = Kin.DaysYear(10) + Kin.DaysYear(11)
                Kin.KprAsth(0) = WorkDtAsth(0) : Kin.KprAsth(1) = WorkDtAsth(1) : Kin.KprAsth(2) = WorkDtAsth(2)
                ' MoreThree 0 caps the even entries of unflagged slots 0 to 2 at 36 when Ipenth is
                ' set, else at 30. MoreThree 1 uses 36 or 30 minus PrevAsth, or 0 when PrevAsth is
                ' 0 or above 30. Any other value leaves WdtAsth at 0.
                Select Case Kin.MoreThree
                    Case 0
                        For I = 0 To 2
                            If Kin.KflAsth(I) = 0 Then WdtAsth += Kin.DaysYear(I * 2)
                        Next
                        If Kin.Ipenth Then
                            If WdtAsth > 36 Then WdtAsth = 36
                        Else
                            If WdtAsth > 30 Then WdtAsth = 30
                        End If
                    Case 1
                        If Kin.PrevAsth > 30 Or Kin.PrevAsth = 0 Then
                            WdtAsth = 0
                        Else
                            If Kin.Ipenth Then WdtAsth = 36 - Kin.PrevAsth Else WdtAsth = 30 - Kin.PrevAsth
                        End If
                End Select
                WdtAsth = (WdtAsth) / 2 '00092 2019-08-09
                ' Deducts in slot order, only where the even entry is non-zero and KflAsth is 0. A
                ' slot that holds more than the remainder is reduced and ends the loop without
                ' lowering WdtAsth. For example, WdtAsth 5 against KprAsth 3 then 10 gives 0 and
                ' 8, and leaves WdtAsth at 2.
                For I = 0 To 2
                    If Kin.DaysYear(I * 2) <> 0 And Kin.KflAsth(I) = 0 Then
                        If WdtAsth < Kin.KprAsth(I) Then
                            Kin.KprAsth(I) = Kin.KprAsth(I) - WdtAsth
                            Exit For
                        Else
                            WdtAsth -= Kin.KprAsth(I) : Kin.KprAsth(I) = 0
                        End If
                    End If
                Next
                ' Saves what the first pass left, because the second pass reuses WdtAsth; the
                ' saved value is added back at the end.
                WdtTemp = WdtAsth : WdtAsth = 0
                ' Counts odd entries only for slots whose even entry is zero, so no slot is
                ' counted in both passes.
                For I = 0 To 2
                    If Kin.KflAsth(I) = 0 And Kin.DaysYear(I * 2) = 0 Then WdtAsth += Kin.DaysYear(I * 2 + 1)
                Next
                If Kin.Ipenth Then
                    If WdtAsth > 36 Then WdtAsth = 36
                Else
                    If WdtAsth > 30 Then WdtAsth = 30
                End If
                WdtAsth = (WdtAsth) / 2 '00092 2019-08-09
                ' Slots already emptied by the first pass have KprAsth 0, so they are treated as
                ' fully used here.
                For I = 0 To 2
                    If Kin.DaysYear(I * 2 + 1) <> 0 And Kin.KflAsth(I) = 0 Then
                        If WdtAsth < Kin.KprAsth(I) Then
                            Kin.KprAsth(I) = Kin.KprAsth(I) - WdtAsth
                            Exit For
                        Else
                            WdtAsth -= Kin.KprAsth(I) : Kin.KprAsth(I) = 0
                        End If
                    End If
                Next
                WdtAsth += WdtTemp
                'Υπολογίσμος Περυσινις Ασθενειας 

            Else '00164 2021-06-10
                ' Pos is still 0 here because the loop was skipped; CalcOne_CalcAsth sets it to 1
                ' itself when CalcType is 1.
                CalcOne_CalcAsth(Kin, CalcType, Pos, MaxAsth, RstDays, ShowMess, WorkDtAsth, WorkHrAsth)
            End If '00150 2020-04-09
        End If '00164 2021-06-10
        '00161 2021-03-30
        If Kin.Kcovid(0) = 2 Or Kin.Kcovid(1) = 2 Or Kin.Kcovid(2) = 2 Then _
                        CalcCovid_CalcAsth(Kin, O2M, O2H, WorkDtAsth, WorkHrAsth)
        '00161 2021-03-30
        'ΜΕΚΤΑΚΤΕΣ ΑΡΓΙΕΣ ΑΣΘΕΝΕΙΑΣ 2004-10-10
        If (WorkDtAsth(0) + WorkDtAsth(1) + WorkDtAsth(2)) <> 0 Then 'Μέρες
            ' Scales hours to the days kept, keeping the original ratio. For example, 40 hours
            ' over 10 days with 5 days kept gives 20 hours. Slots with no original days or no
            ' hours are left unchanged.
            For I = 0 To 2
                If O2M(I) <> 0 And WorkHrAsth(I) <> 0 Then WorkHrAsth(I) = (O2H(I) * WorkDtAsth(I)) / O2M(I)
            Next

            ' Turns WdtAsth from the deducted days into the days kept, and sets WhrAsth to the
            ' same share of the hours. For example, 10 days, 80 hours and WdtAsth 3 give 7 days
            ' and 56 hours. The sum was checked as non-zero, so the division cannot divide by
            ' zero.
            WhrAsth = RoundNum(CDbl(((WorkHrAsth(0) + WorkHrAsth(1) + WorkHrAsth(2)) * (WorkDtAsth(0) + WorkDtAsth(1) + WorkDtAsth(2) - WdtAsth)) / (WorkDtAsth(0) + WorkDtAsth(1) + WorkDtAsth(2))), 0)
            WdtAsth = (WorkDtAsth(0) + WorkDtAsth(1) + WorkDtAsth(2) - WdtAsth)
        End If '00171 2023-11-20
        ' Slots 3 to 5 are added on top. They are halved with RoundNum when KflAsth is 0 and taken
        ' in full otherwise, and KprAsth follows the same choice.
        For I = 3 To 5
            If Kin.KflAsth(I) = 0 Then
                WdtAsth += RoundNum(WorkDtAsth(I) / 2, 0) : WhrAsth += RoundNum(WorkHrAsth(I) / 2, 0)
                Kin.KprAsth(I) = RoundNum(WorkDtAsth(I) / 2, 0)
            Else
                WdtAsth += RoundNum(WorkDtAsth(I), 0) : WhrAsth += RoundNum(WorkHrAsth(I), 0)
                Kin.KprAsth(I) = WorkDtAsth(I)
            End If
        Next
        ' The trimmed values replace the record's slots, so a second call would start from the
        ' reduced figures.
        For I = 0 To 5
            Kin.KdtAsth(I) = WorkDtAsth(I)
            Kin.KhrAsth(I) = WorkHrAsth(I)
        Next
        'Μερεσ και Ωρες για βασικο
        If Kin.IcalcType = 0 And (WorkDtAsth(0) + WorkDtAsth(1) + WorkDtAsth(2) + WorkDtAsth(3) + WorkDtAsth(4) + WorkDtAsth(5)) <> 0 Then
            ' Adds the days and hours taken off, times 100, to Khmeres and Khour. Khmeres is
            ' floored at 0, and Khour is zeroed if Khmeres is 0 or Khour is negative, before
            ' CalcHmAsf runs.
            Kin.Khmeres += (O2M(0) + O2M(1) + O2M(2) + O2M(3) + O2M(4) + O2M(5)) * 100 - (WorkDtAsth(0) + WorkDtAsth(1) + WorkDtAsth(2) + WorkDtAsth(3) + WorkDtAsth(4) + WorkDtAsth(5)) * 100
            If Kin.Khmeres <= 0 Then Kin.Khmeres = 0
            Kin.Khour += (O2H(0) + O2H(1) + O2H(2) + O2H(3) + O2H(4) + O2H(5)) * 100 - (WorkHrAsth(0) + WorkHrAsth(1) + WorkHrAsth(2) + WorkHrAsth(3) + WorkHrAsth(4) + WorkHrAsth(5)) * 100
            If Kin.Khmeres = 0 Or Kin.Khour < 0 Then Kin.Khour = 0
            CalcHmAsf(Kin)
        End If

    End Sub

    ''' <summary>
    ''' Does nothing unless CalcType is 1. It changes DaysYear and KasthDt in the record in place,
    ''' and returns the ceiling through MaxAsth and the excess through RstDays.
    ''' </summary>
    Private Sub CalcTwo_CalcAsth(ByRef Kin As Lbprog.Kinrec, CalcType As Byte, ByRef Pos As Byte, ByRef MaxAsth As Short, ByRef RstDays As Short, ShowMess As Boolean)
        If CalcType = 1 Then
            CalcMax_CalcAsth(Kin, Pos, MaxAsth) '00164 2021-06-10
            If Pos = 0 Then
                ' SynAsth is shown divided by 10 and MaxAsth is built times 10, so SynAsth plus
                ' the counted even entries is compared with MaxAsth in that same scaled unit.
                If Kin.SynAsth + IIf(Kin.Kcovid(0) = 0, Kin.DaysYear(0), 0) + IIf(Kin.Kcovid(1) = 0, Kin.DaysYear(2), 0) + IIf(Kin.Kcovid(2) = 0, Kin.DaysYear(4), 0) + Kin.DaysYear(6) + Kin.DaysYear(8) + Kin.DaysYear(10) > MaxAsth Then
                    If Kin.SynAsth <> 0 And ShowMess Then '00147
                        MsgBox("Ο εργαζόμενος έχει ήδη " & Format(Kin.SynAsth / 10, "##.0") & " ημερες ασθενείας.", vbInformation, "ΠΡΟΣΟΧΗ")
                        If Kin.IypalOrom = 2 Then MsgBox("Το διάστημα ασθενείας πρέπει να είναι σωστό για να υπολογίσει το πρόγραμμα σωστά τις ώρες και τις αποδοχές ασθενείας.", vbInformation, "ΠΡΟΣΟΧΗ")
                    End If
                    RstDays = CShort(Kin.SynAsth + IIf(Kin.Kcovid(0) = 0, Kin.DaysYear(0), 0) + IIf(Kin.Kcovid(1) = 0, Kin.DaysYear(2), 0) + IIf(Kin.Kcovid(2) = 0, Kin.DaysYear(4), 0) + Kin.DaysYear(6) + Kin.DaysYear(8) + Kin.DaysYear(10) - MaxAsth)
                    ' ErrMess 139 is raised when there is an excess and either SynAsth is non-zero
                    ' or MaxAsth is below 250. The trim below runs either way.
                    If RstDays > 0 And (Kin.SynAsth <> 0 Or MaxAsth < 250) Then ErrMess(139, "", "", 0)
                    ' The excess comes off the latest slots first: the even entries of slots 5 to
                    ' 3, then those of slots 2 to 0 whose Kcovid is 0.
                    For I = 5 To 3 Step -1
                        If Kin.DaysYear(I * 2) > RstDays Then
                            Kin.DaysYear(I * 2) -= RstDays : RstDays = 0
                            Exit For
                        ElseIf Kin.DaysYear(I * 2) <> 0 Then
                            RstDays -= CShort(Kin.DaysYear(I * 2)) : Kin.DaysYear(I * 2) = 0
                            If Kin.DaysYear(I * 2 + 1) = 0 Then
                                Kin.KasthDt(I * 2) = "" : Kin.KasthDt(I * 2 + 1) = ""
                            End If
                        End If
                    Next
                    For I = 2 To 0 Step -1
                        If Kin.Kcovid(I) = 0 Then
                            If Kin.DaysYear(I * 2) > RstDays Then
                                Kin.DaysYear(I * 2) -= RstDays
                                RstDays = 0
                                Exit For
                            ElseIf Kin.DaysYear(I * 2) <> 0 Then
                                RstDays -= CShort(Kin.DaysYear(I * 2))
                                Kin.DaysYear(I * 2) = 0
                                If Kin.DaysYear(I * 2 + 1) = 0 Then
                                    Kin.KasthDt(I * 2) = ""
                                    Kin.KasthDt(I * 2 + 1) = ""
                                End If
                            End If
                        End If
                    Next
                End If
            Else
                ' For Pos 1, only the odd entries are summed, with no SynAsth and no Kcovid test,
                ' and they are trimmed from slot 5 downwards.
                If Kin.DaysYear(1) + Kin.DaysYear(3) + Kin.DaysYear(5) + Kin.DaysYear(7) + Kin.DaysYear(9) + Kin.DaysYear(11) > MaxAsth Then
                    RstDays = CShort(Kin.DaysYear(1) + Kin.DaysYear(3) + Kin.DaysYear(5) + Kin.DaysYear(7) + Kin.DaysYear(9) + Kin.DaysYear(11) - MaxAsth)
                    For I = 5 To 0 Step -1
                        If Kin.DaysYear(I * 2 + 1) > RstDays Then
                            Kin.DaysYear(I * 2 + 1) -= RstDays
                            RstDays = 0
                            Exit For
                        ElseIf Kin.DaysYear(I * 2 + 1) <> 0 Then
                            RstDays -= CShort(Kin.DaysYear(I * 2 + 1))
                            Kin.DaysYear(I * 2 + 1) = 0
                            ' The IIf condition 1 = 0 is always false, so this index reads the
                            ' pair's even entry.
                            If Kin.DaysYear(I * 2 + IIf(1 = 0, 1, 0)) = 0 Then
                                Kin.KasthDt(I * 2) = ""
                                Kin.KasthDt(I * 2 + 1) = ""
                            End If
                        End If
                    Next
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Trims the caller's working arrays rather than DaysYear, then deducts half of a capped amount
    ''' from KprAsth for slots 0 to 2. WdtAsth is zeroed first.
    ''' </summary>
    Private Sub CalcOne_CalcAsth(ByRef Kin As Lbprog.Kinrec, CalcType As Byte, ByRef Pos As Byte, ByRef MaxAsth As Short, ByRef RstDays As Short, ShowMess As Boolean, ByRef WorkDtAsth() As Long, ByRef WorkHrAsth() As Long)
        WdtAsth = 0
        If CalcType = 1 Then
            Pos = 1
            CalcMax_CalcAsth(Kin, Pos, MaxAsth) '00164 2021-06-10
            ' For example, SynAsth 100, non-covid slots summing to 60 and a MaxAsth of 130 leave
            ' an excess of 30 after the subtraction below.
            RstDays = CShort(Kin.SynAsth + IIf(Kin.Kcovid(0) = 0, WorkDtAsth(0), 0) + IIf(Kin.Kcovid(1) = 0, WorkDtAsth(1), 0) + IIf(Kin.Kcovid(2) = 0, WorkDtAsth(2), 0) + WorkDtAsth(3) + WorkDtAsth(4) + WorkDtAsth(5))
            If RstDays > MaxAsth Then
                If Kin.SynAsth <> 0 And ShowMess Then '00147
                    MsgBox("Ο εργαζόμενος έχει ήδη " & Format(Kin.SynAsth / 10, "##.0") & " ημερες ασθενείας.", vbInformation, "ΠΡΟΣΟΧΗ")
                    If Kin.IypalOrom = 2 Then MsgBox("Το διάστημα ασθενείας πρέπει να είναι σωστό για να υπολογίσει το πρόγραμμα σωστά τις ώρες και τις αποδοχές ασθενείας.", vbInformation, "ΠΡΟΣΟΧΗ")
                End If
                RstDays -= MaxAsth
                ' Pos was set to 1 above, so the SynAsth part of this test cannot be met, and
                ' ErrMess 139 follows only from a MaxAsth below 250.
                If RstDays > 0 And ((Kin.SynAsth <> 0 And Pos = 0) Or MaxAsth < 250) Then ErrMess(139, "", "", 0)
                ' Trims slots 5 down to 3, then 2 down to 0, skipping slots with non-zero Kcovid.
                ' A slot that does not exceed the remainder is zeroed along with its hours and
                ' KasthDt, even if it was already zero.
                For I = 5 To 3 Step -1
                    If WorkDtAsth(I) > RstDays Then
                        WorkDtAsth(I) -= RstDays : Exit For
                    Else
                        RstDays -= CShort(WorkDtAsth(I)) : WorkDtAsth(I) = 0
                        WorkHrAsth(I) = 0 : Kin.KasthDt(I * 2) = "" : Kin.KasthDt(I * 2 + 1) = ""
                    End If
                Next
                For I = 2 To 0 Step -1
                    If Kin.Kcovid(I) = 0 Then
                        If WorkDtAsth(I) > RstDays Then
                            WorkDtAsth(I) -= RstDays : Exit For
                        Else
                            RstDays -= CShort(WorkDtAsth(I)) : WorkDtAsth(I) = 0
                            WorkHrAsth(I) = 0 : Kin.KasthDt(I * 2) = "" : Kin.KasthDt(I * 2 + 1) = ""
                        End If
                    End If
                Next
            End If
        End If
        Kin.KprAsth(0) = WorkDtAsth(0) : Kin.KprAsth(1) = WorkDtAsth(1) : Kin.KprAsth(2) = WorkDtAsth(2)
        ' Unlike the pass in CalcAsth, MoreThree 1 here falls back to MaxAsth when MaxAsth is 30
        ' or less and Ipenth is not set, and is capped at the days in slots 0 to 2. The floor at 0
        ' below catches a PrevAsth larger than that figure.
        Select Case Kin.MoreThree
            Case 0
                For I = 0 To 2
                    If Kin.KflAsth(I) = 0 Then WdtAsth += CInt(WorkDtAsth(I))
                Next
                If Kin.Ipenth Then
                    If WdtAsth > 36 Then WdtAsth = 36
                Else
                    If WdtAsth > 30 Then WdtAsth = 30
                End If
            Case 1
                If Kin.PrevAsth > 30 Or Kin.PrevAsth = 0 Then
                    WdtAsth = 0
                Else
                    If Kin.Ipenth Then WdtAsth = 36 - Kin.PrevAsth Else _
                                        If MaxAsth > 30 Then WdtAsth = 30 - Kin.PrevAsth Else WdtAsth = MaxAsth - Kin.PrevAsth
                End If
                If WdtAsth > WorkDtAsth(0) + WorkDtAsth(1) + WorkDtAsth(2) Then WdtAsth = WorkDtAsth(0) + WorkDtAsth(1) + WorkDtAsth(2)
        End Select
        If WdtAsth < 0 Then WdtAsth = 0
        WdtAsth = (WdtAsth) / 2
        ' A slot used up here also loses its hours and KasthDt, which the passes in CalcAsth do
        ' not clear.
        For I = 0 To 2
            If WorkDtAsth(I) <> 0 And Kin.KflAsth(I) = 0 Then
                If WdtAsth < Kin.KprAsth(I) Then
                    Kin.KprAsth(I) -= WdtAsth : Exit For
                Else
                    WdtAsth -= Kin.KprAsth(I) : Kin.KprAsth(I) = 0
                    WorkHrAsth(I) = 0 : Kin.KasthDt(I * 2) = "" : Kin.KasthDt(I * 2 + 1) = ""
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Fills the original and working entries of Kcovid-2 slots from the record, sets their KprAsth
    ''' from KdtAsth, and spreads one halved amount across them.
    ''' </summary>
    Private Sub CalcCovid_CalcAsth(ByRef Kin As Lbprog.Kinrec, ByRef OdtAsth() As Integer, ByRef OhrAsth() As Integer, ByRef WorkDtasth() As Long, ByRef WorkHrasth() As Long)
        Dim WdtTemp As Integer, WdtLeft As Integer = -1
        For I = 0 To 2
            If Kin.Kcovid(I) = 2 Then
                OdtAsth(I) = Kin.KdtAsth(I) : OhrAsth(I) = Kin.KhrAsth(I) : WorkDtasth(I) = Kin.KdtAsth(I) : WorkHrasth(I) = Kin.KhrAsth(I)
            End If
        Next
        WdtTemp = 0
        For I = 0 To 2
            If Kin.Kcovid(I) = 2 Then
                Kin.KprAsth(I) = Kin.KdtAsth(I)

                Select Case Kin.MoreThreeCovid
                    Case 0
                        ' Every compared Kcovid is matched against 2, so this sums KdtAsth over
                        ' all covid slots and gives each covid slot the same total before the 36
                        ' or 30 cap. MoreThreeCovid 1 uses PrevAsthCovid instead.
                        WdtTemp = CInt(IIf(Kin.Kcovid(0) = Kin.Kcovid(I), Kin.KdtAsth(0), 0) + IIf(Kin.Kcovid(1) = Kin.Kcovid(I), Kin.KdtAsth(1), 0) + IIf(Kin.Kcovid(2) = Kin.Kcovid(I), Kin.KdtAsth(2), 0))
                        If Kin.Ipenth Then
                            If WdtTemp > 36 Then WdtTemp = 36
                        Else
                            If WdtTemp > 30 Then WdtTemp = 30
                        End If
                    Case 1
                        If Kin.PrevAsthCovid > 30 Or Kin.PrevAsthCovid = 0 Then
                            WdtTemp = 0
                        Else
                            If Kin.Ipenth Then WdtTemp = CInt(36 - Kin.PrevAsthCovid) Else WdtTemp = CInt(30 - Kin.PrevAsthCovid)
                        End If
                End Select
                ' CInt rounds halves to even, so 7 becomes 4 and 5 becomes 2.
                WdtTemp = CInt((WdtTemp) / 2)
                ' Adds to whatever WdtAsth already holds, once for all covid slots.
                If WdtLeft < 0 Then
                    WdtLeft = WdtTemp
                    WdtAsth += WdtTemp
                End If
                ' WdtLeft carries across covid slots. A slot with more KprAsth than is left takes
                ' the rest and WdtLeft drops to 0; otherwise the slot is emptied and the remainder
                ' moves on.
                If Kin.KdtAsth(I) <> 0 Then
                    If WdtLeft < Kin.KprAsth(I) Then
                        Kin.KprAsth(I) -= WdtLeft : WdtLeft = 0
                    Else
                        WdtLeft -= Kin.KprAsth(I) : Kin.KprAsth(I) = 0
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Sets MaxAsth, in the tenfold unit SynAsth uses, from the months between Iproslipsi(0) and
    ''' Ketos/Kmonth, shifted by Pos. Past 12 months the base is 26, or 25 when IypalOrom is 1;
    ''' otherwise it is 13.
    ''' </summary>
    Private Sub CalcMax_CalcAsth(ByRef Kin As Lbprog.Kinrec, ByRef Pos As Byte, ByRef MaxAsth As Short)
        '00164 2021-06-10
        If ((Kin.Ketos - Val(Mid(Kin.Iproslipsi(0), 1, 4))) * 12 + (Kin.Kmonth - Val(Mid(Kin.Iproslipsi(0), 5, 2)) + Pos)) > 12 Then
            If Kin.IypalOrom <> 1 Then MaxAsth = 26 Else MaxAsth = 25
            ' Scaling applies when Ifull is 0 with a non-zero Iweek, or when Ifull is 1 with
            ' Iplhres 0; otherwise MaxAsth is the base times 10. The Iplhres 1 branch can only be
            ' reached with Ifull 0.
            If ((Kin.Ifull = 0) And (Kin.Iweek <> 0)) Or ((Kin.Ifull = 1) And (Kin.Iplhres = 0)) Then '00154 2020-07-22
                If Kin.Iplhres = 1 Then
                    If Kin.Iweek >= 3 Then
                        ' The base is scaled by Iweek over 6, rounded, multiplied by 10, then
                        ' multiplied by 1.2 when Iweek is 3 or more. For example, base 26 with
                        ' Iweek 3 gives 130, then 156.
                        MaxAsth = CShort(RoundNum(MaxAsth * Kin.Iweek / 6, 0) * 10 * 1.2)
                    Else
                        MaxAsth = CShort(RoundNum(MaxAsth * Kin.Iweek / 6, 0) * 10)
                    End If
                Else
                    If Kin.Ifull = 1 Then '00150 2020-04-09
                        ' With Ifull 1, MaxAsth is the base divided by 1.2 and times 10, unless
                        ' Ergasimes returns 6, in which case it is fixed at 250.
                        If Ergasimes(Kin) <> 6 Then '00152 2020-04-09
                            MaxAsth = CShort(RoundNum(MaxAsth / 1.2, 0) * 10)
                        Else
                            MaxAsth = 250
                        End If
                    Else
                        MaxAsth = CShort(RoundNum(MaxAsth * Kin.Iweek / 6, 0) * 10)
                    End If
                End If
            Else
                MaxAsth = CShort(MaxAsth * 10)
            End If
        Else
            If ((Kin.Ifull = 0) And (Kin.Iweek <> 0)) Or ((Kin.Ifull = 1) And (Kin.Iplhres = 0)) Then '00154 2020-07-22
                If Kin.Iplhres = 1 Then
                    If Kin.Iweek >= 3 Then
                        ' The same scaling with the base 13; for example, Iweek 6 gives 130, then
                        ' 156 with the 1.2 factor.
                        MaxAsth = CShort(RoundNum(13 * Kin.Iweek / 6, 0) * 10 * 1.2)
                    Else
                        MaxAsth = CShort(RoundNum(13 * Kin.Iweek / 6, 0) * 10)
                    End If
                Else
                    If Kin.Ifull = 1 Then '00150 2020-04-09
                        If Ergasimes(Kin) <> 6 Then '00152 2020-04-09
                            MaxAsth = CShort(RoundNum(13 / 1.2, 0) * 10)
                        Else
                            MaxAsth = 130
                        End If
                    Else
                        MaxAsth = CShort(RoundNum(13 * Kin.Iweek / 6, 0) * 10)
                    End If
                End If
            Else
                MaxAsth = 130
            End If
        End If
    End Sub

End Module
