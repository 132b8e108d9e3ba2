' Builds the per-slot payment table Apd (19 slots) for one Kinrec record, then appends its
' non-empty slots to the Kin.A* record arrays. CalcApd resets the table, works out shared module
' values (Sdates, Skin, Hmerom, Sasth1), and picks the working slot Deikt from Kin.Kapod. It then
' hands off to CalcApdPlafon or CalcApdTekm. Afterwards it may split a slot over two calendar
' months, or over intake periods through FixMoreProsl_CalcApd, before copying the results out.
' Apd, Deikt, Plafon and Opak are module state shared with those routines.
Option Strict Off
Option Explicit On

Partial Module LbCalcMis


    ''' <summary>
    ''' Index selects the column of the per-record arrays (Kpaket, Dpaket, Kplaf, KtamEpik, Kconst)
    ''' used for this pass; it must be 0 or 1.
    ''' </summary>
    Public Sub CalcApd(ByRef Kin As Lbprog.Kinrec, ByRef Index As Byte) ' Index one of Kconst(.,.)/ 0 for 31-60 / 1 for 61+
        'Finds from Kin.ergazom in Misth  calculations for APD
        Apd.Initialize()
        ' Every slot starts empty (Types = -1); later steps treat -1 as "slot free" when
        ' compacting and when copying out.
        For I = 0 To 18
            Apd.Types(I) = -1
            Apd.Days(I) = 0
            Apd.Hmer(I) = 0
            Apd.Apod(I) = 0
            ' Epik is a 0/1 flag, set for all slots from whether KtamEpik for this Index is
            ' non-zero.
            Apd.Epik(I) = CByte(IIf(Kin.KtamEpik(Index) = 0, 0, 1))
            Apd.Eisf(I, 0) = 0
            Apd.Eisf(I, 1) = 0
            Apd.Eee(I) = 0
            Apd.Mee(I) = 0
            Apd.Kyriak(I) = 0
            Apd.Adate(I) = ""
            Apd.Edate(I) = ""
            ' The default package Kpaket is used unless EergTyp and Kapod are non-zero, Kapod is
            ' below 4, and Dpaket is not blank.
            If Kin.EergTyp = 0 Or Kin.Kapod = 0 Or Kin.Kapod >= 4 Or Trim(Kin.Dpaket(Index)) = "" Then
                Apd.Paketo(I) = Kin.Kpaket(Index)
            Else
                Apd.Paketo(I) = Kin.Dpaket(Index)
            End If
        Next I
        ' KdtAsth amounts are weighted by 100 against Khmeres; Sdates, Skin and Hmerom are
        ' module-level and are set here before CalcApdPlafon or CalcApdTekm run.
        Sdates = Kin.Khmeres + (Kin.KdtAsth(0) + Kin.KdtAsth(1) + Kin.KdtAsth(2) + Kin.KdtAsth(3) + Kin.KdtAsth(4) + Kin.KdtAsth(5)) * 100
        Skin = Kin.Kaxia3 + Kin.Kepidoma
        Hmerom = Kin.Kmisthos + Kin.Kaxia3 + Kin.Kepidoma
        ' Items whose type character in Kstype (from position 2) is not "Α" count toward the
        ' totals: column 1 goes into Skin, and both columns go into Hmerom.
        For I = 0 To 28
            If Mid(Kin.Kstype, I + 2, 1) <> "Α" Then
                Skin = Skin + Kin.Ksposo(I, 1)
                Hmerom = Hmerom + Kin.Ksposo(I, 0) + Kin.Ksposo(I, 1)
            End If
            ' Only the first five items can add KepidAxia, and only when both KepAsf(I) and
            ' Ktakt(I + 12) are 1.
            If I <= 4 Then If Kin.KepAsf(I) = 1 And Kin.Ktakt(I + 12) = 1 Then Hmerom = Hmerom + Kin.KepidAxia(I)
        Next I
        Sasth1 = RoundNum(Kin.KdtAsth(0) / 10, 0) + RoundNum(Kin.KdtAsth(1) / 10, 0) + RoundNum(Kin.KdtAsth(2) / 10, 0) + RoundNum(Kin.KdtAsth(3) / 10, 0) + RoundNum(Kin.KdtAsth(4) / 10, 0) + RoundNum(Kin.KdtAsth(5) / 10, 0)
        Sasth2 = Kin.KprAsth(0) + Kin.KprAsth(1) + Kin.KprAsth(2) + Kin.KprAsth(3) + Kin.KprAsth(4) + Kin.KprAsth(5)
        ' Hmerom is rescaled by 1000 over Khmeres + Sasth2*100 and rounded to whole units; the
        ' scaling is skipped when Khmeres + Sasth2 is zero.
        If Kin.Khmeres + Sasth2 <> 0 Then Hmerom = RoundNum(Hmerom * (1000 / (Kin.Khmeres + Sasth2 * 100)), 0)
        Dim C As Byte
        Dim Ratio As Single
        ' Deikt is the Apd slot the following calculation fills; Kapod values not listed leave
        ' Deikt unchanged.
        Select Case Kin.Kapod ' Calca types of APD
            Case 0, 9
                Deikt = 0
                ' The Paketo test is a string comparison, so a package outside "216".."223" sends
                ' the amount to slot 16 instead of 0.
                If Kin.IeisfTekm = 1 And (Apd.Paketo(0) < "216" Or Apd.Paketo(0) > "223") Then Deikt = 16
                Apd.Kyriak(Deikt) = Kin.Kkyriak
            Case 1, 10
                Deikt = 1
            Case 2, 11
                Deikt = 2
            Case 3
                Deikt = 3
            Case 6
                ' Dates in Kadeia are DDMMYYYY: day in chars 1-2, month in 3-4, year in 5-8.
                If Kin.IergMonth > 100 Then
                    Deikt = 0
                    Exit Select
                Else
                    Deikt = 5
                    Apd.Adate(Deikt) = Kin.Kadeia(0)
                    Apd.Edate(Deikt) = Kin.Kadeia(1)
                    ' When the end date falls in the month after the start (December to January
                    ' included), slot 5 is cut at the start month's last day and slot 6 covers day
                    ' 01 to the end date.
                    If Val(Mid(Kin.Kadeia(0), 3, 2)) + 1 = Val(Mid(Kin.Kadeia(1), 3, 2)) Or (Val(Mid(Kin.Kadeia(0), 3, 2)) = 12 And Val(Mid(Kin.Kadeia(1), 3, 2)) = 1) Then
                        Apd.Edate(Deikt) = Kin.Kadeia(0)
                        Select Case Val(Mid(Kin.Kadeia(0), 3, 2))
                            Case 1, 3, 5, 7, 8, 10, 12
                                Mid(Apd.Edate(Deikt), 1, 2) = "31"
                                ' Ratio first holds the days left in the start month, for example
                                ' a start on 25 January gives 31 - 25 + 1 = 7.
                                Ratio = 31 - Val(Mid(Kin.Kadeia(0), 1, 2)) + 1
                            Case 2
                                Mid(Apd.Edate(Deikt), 1, 2) = CStr(GetMaxMonthDay(Val(Mid(Kin.Kadeia(0), 5, 4)), 2))
                                Ratio = GetMaxMonthDay(Val(Mid(Kin.Kadeia(0), 5, 4)), 2) - Val(Mid(Kin.Kadeia(0), 1, 2)) + 1
                            Case Else
                                Mid(Apd.Edate(Deikt), 1, 2) = "30"
                                Ratio = 30 - Val(Mid(Kin.Kadeia(0), 1, 2)) + 1
                        End Select
                        Apd.Adate(6) = Kin.Kadeia(1)
                        Mid(Apd.Adate(6), 1, 2) = "01"
                        Apd.Edate(6) = Kin.Kadeia(1)
                        ' Ratio becomes the first month's share of all days: with an end on 05
                        ' February, 7 / (7 + 5) ≈ 0.583.
                        Ratio = Ratio / (Ratio + Val(Mid(Kin.Kadeia(1), 1, 2)))
                    End If
                End If
            Case 8
                Deikt = 13
        End Select
        ' Plafon is module state set just before CalcApdPlafon; CalcApdTekm is called without
        ' setting it.
        If Kin.IeisfTekm = 0 Then
            If Kin.IorioAsf = 1 Then
                Plafon = Kin.Kplaf(Index, 0)
            Else
                Plafon = Kin.Kplaf(Index, 1)
            End If
            CalcApdPlafon(Kin, Index)
        Else
            CalcApdTekm(Kin, Index) 'End  sum mist - pro 60 / Then not possible both,decrease   sick leave paymt
        End If
        'if two mounted K=mena    reduced (sick leave - paym)
        If Kin.IergMonth <= 100 And ((Val(Mid(Kin.Kadeia(0), 3, 2)) + 1 = Val(Mid(Kin.Kadeia(1), 3, 2)) Or (Val(Mid(Kin.Kadeia(0), 3, 2)) = 12 And Val(Mid(Kin.Kadeia(1), 3, 2)) = 1))) Then
            ' Each amount in slot 5 is scaled by Ratio and slot 6 gets the remainder, so the two
            ' slots sum to the original: 12 days at 0.583 gives 7 and 5.
            If Apd.Paketo(5) <> "025" Then
                Apd.Types(6) = Apd.Types(5)
                Apd.Hmer(6) = Apd.Hmer(5)
                Apd.Days(6) = Apd.Days(5)
                Apd.Days(5) = CByte(RoundNum(Apd.Days(5) * Ratio, 0))
                Apd.Days(6) = Apd.Days(6) - Apd.Days(5)
                Apd.Apod(6) = Apd.Apod(5)
                Apd.Apod(5) = RoundNum(Apd.Apod(5) * Ratio, 0)
                Apd.Apod(6) = Apd.Apod(6) - Apd.Apod(5)
                ' For a one-day slot the daily amount Hmer equals the whole payment Apod.
                If Apd.Days(5) = 1 Then Apd.Hmer(5) = Apd.Apod(5)
                If Apd.Days(6) = 1 Then Apd.Hmer(6) = Apd.Apod(6)
                Apd.Eisf(6, 0) = Apd.Eisf(5, 0)
                Apd.Eisf(5, 0) = RoundNum(Apd.Eisf(5, 0) * Ratio, 0)
                Apd.Eisf(6, 0) = Apd.Eisf(6, 0) - Apd.Eisf(5, 0)
                Apd.Eisf(6, 1) = Apd.Eisf(5, 1)
                Apd.Eisf(5, 1) = RoundNum(Apd.Eisf(5, 1) * Ratio, 0)
                Apd.Eisf(6, 1) = Apd.Eisf(6, 1) - Apd.Eisf(5, 1)
                Apd.Eee(6) = Apd.Eee(5)
                Apd.Eee(5) = RoundNum(Apd.Eee(5) * Ratio, 0)
                Apd.Eee(6) = Apd.Eee(6) - Apd.Eee(5)
                Apd.Mee(6) = Apd.Mee(5)
                Apd.Mee(5) = RoundNum(Apd.Mee(5) * Ratio, 0)
                Apd.Mee(6) = Apd.Mee(6) - Apd.Mee(5)
            Else
                ' With package "025" no split is made and slot 5 loses its dates.
                Apd.Adate(5) = ""
                Apd.Edate(5) = ""
            End If
        End If
        If Kin.Kapod = 0 Then
            ' Search 1st Type for days>0 if Type for days doesn't ...
            Dim Found As Boolean = Lbprog.CalcIdays(Kin)
            ' This runs only when CalcIdays reports intake days and both Kconst values for this
            ' Index are zero.
            If Found And (Kin.Kconst(Index, 0) + Kin.Kconst(Index, 1)) = 0 Then
                Dim Xronos As Byte = 0
                ' Xronos is a Byte, so the Idays total must stay at or below 255.
                For I = 0 To 9
                    Xronos = Xronos + Kin.Idays(I)
                Next
                ' Compacts the table: each free slot takes the next used slot after it, so used
                ' slots move to the front in their original order.
                For I = 0 To 17
                    If Apd.Types(I) = -1 Then
                        For K As Byte = I + 1 To 18 ' before # day with day>0 ...
                            If Apd.Types(K) <> -1 Then
                                Apd.Types(I) = Apd.Types(K)
                                Apd.Types(K) = -1
                                Apd.Days(I) = Apd.Days(K)
                                Apd.Days(K) = 0
                                Apd.Hmer(I) = Apd.Hmer(K)
                                Apd.Hmer(K) = 0
                                Apd.Apod(I) = Apd.Apod(K)
                                Apd.Apod(K) = 0
                                Apd.Eisf(I, 0) = Apd.Eisf(K, 0)
                                Apd.Eisf(K, 0) = 0
                                Apd.Eisf(I, 1) = Apd.Eisf(K, 1)
                                Apd.Eisf(K, 1) = 0
                                Apd.Eee(I) = Apd.Eee(K)
                                Apd.Eee(K) = 0
                                Apd.Mee(I) = Apd.Mee(K)
                                Apd.Mee(K) = 0
                                Apd.Kyriak(I) = Apd.Kyriak(K)
                                Apd.Kyriak(K) = 0
                                Apd.Paketo(I) = Apd.Paketo(K)
                                Apd.Paketo(K) = ""
                                Apd.Epik(I) = Apd.Epik(K)
                                Apd.Epik(K) = 0
                                Apd.Adate(I) = Apd.Adate(K)
                                Apd.Adate(K) = ""
                                Apd.Edate(I) = Apd.Edate(K)
                                Apd.Edate(K) = ""
                                Exit For
                            End If
                        Next
                    End If
                Next
                ' C is the first free slot after compaction; it stays 0 if every slot is used.
                For I = 0 To 18 ' the fist that not have days ...
                    If Apd.Types(I) = -1 Then
                        C = CByte(I)
                        Exit For
                    End If
                Next
                ' Splits the main slot into one slot per extra intake period, starting at slot C,
                ' with Xronos as the total days.
                Call FixMoreProsl_CalcApd(Kin, C, Xronos)
                ' ... find the most small types for more one aprovisionment period
            End If
        End If
        ' Output resumes at the first free record of Kin.Atype; if all 60 are used, C keeps its
        ' earlier value.
        For I = 0 To 59 ' find the first rec with no moneys
            If Kin.Atype(I) = -1 Then
                C = CByte(I)
                Exit For
            End If
        Next I
        ' Only used slots with a non-zero sum of the two Eisf amounts are copied out.
        For I = 0 To 18
            If Apd.Types(I) <> -1 And (Apd.Eisf(I, 0) + Apd.Eisf(I, 1) <> 0) Then
                Kin.Atype(C) = Apd.Types(I)
                Kin.Adays(C) = Apd.Days(I)
                ' Ahmer is written only for types 0, 5, 10 when IypalOrom is 0 or IeisfTekm is 1,
                ' or for type 13 when IypalOrom is 6.
                If ((Kin.IypalOrom = 0 Or Kin.IeisfTekm = 1) And (Apd.Types(I) = 0 Or Apd.Types(I) = 5 Or Apd.Types(I) = 10)) Or (Kin.IypalOrom = 6 And Apd.Types(I) = 13) Then Kin.Ahmer(C) = Apd.Hmer(I)
                Kin.Aapod(C) = Apd.Apod(I)
                Kin.AergazAx(C) = Apd.Eisf(I, 0)
                Kin.AergodAx(C) = Apd.Eisf(I, 1)
                ' Aeee is written only for the package held in Opak. Under Ikad "0810" it is also
                ' limited to type 0, and only when the new value is larger.
                If Opak = Apd.Paketo(I) And (Kin.Ikad <> "0810" Or (Kin.Aeee(C) < Apd.Eee(I) And Apd.Types(I) = 0)) Then ' for eee add together sometime
                    Kin.Aeee(C) = Apd.Eee(I)
                End If
                Kin.Amee(C) = Apd.Mee(I)
                Kin.Akyriak(C) = Apd.Kyriak(I)
                Kin.Apaket(C) = Apd.Paketo(I)
                Kin.Aepik(C) = Apd.Epik(I)
                Kin.Aapo(C) = Apd.Adate(I)
                Kin.Aeos(C) = Apd.Edate(I)
                C = CByte(C + 1)
                ' The output arrays hold 60 records; on overflow ErrMess code 20 is raised and the
                ' remaining slots are dropped.
                If C > 59 Then
                    ErrMess(20, Kin.Ccode, Kin.Ecode, 0)
                    Exit For
                End If
            End If
        Next I
        ' This step is skipped when the package is "047".
        If Kin.EergTyp >= 1 And Kin.EergTyp <= 3 And Trim(Kin.Kpaket(Index)) <> "047" Then
            Dim NoGiati As Boolean = False
            Dim Nix As Boolean = False
            Dim Prober As Boolean = False
            ' Nix is set if any of the first 19 output records is type 0 or 10. Prober is checked
            ' only when Nix is not set.
            For I = 0 To 18
                If Kin.Atype(I) = 0 Or Kin.Atype(I) = 10 Then
                    Nix = True
                    Exit For
                End If
            Next I
            If Nix = False Then
                For I = 0 To 18
                    If Kin.Atype(I) = 6 Then
                        Prober = True
                        Exit For
                    End If
                Next
            End If
            ' With Nix, every used record not of type 0 or 10 takes Dpaket. With Prober, only the
            ' first type-6 record keeps its package, because NoGiati switches on after it. A blank
            ' Dpaket changes nothing.
            For I = 0 To 18
                If Nix Then
                    If Kin.Atype(I) <> 0 And Kin.Atype(I) <> 10 And Kin.Atype(I) <> -1 Then
                        If Trim(Kin.Dpaket(Index)) <> "" Then Kin.Apaket(I) = Kin.Dpaket(Index)
                    End If
                End If
                If Prober Then
                    If Kin.Atype(I) <> 6 Or NoGiati Then
                        If Kin.Atype(I) <> -1 Then
                            If Trim(Kin.Dpaket(Index)) <> "" Then Kin.Apaket(I) = Kin.Dpaket(Index)
                        End If
                    End If
                    If Kin.Atype(I) = 6 Then NoGiati = True
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Cnt is the first free slot for new entries and Sdays the total intake days used as the
    ''' denominator.
    ''' </summary>
    Private Sub FixMoreProsl_CalcApd(ByRef Kin As Lbprog.Kinrec, ByVal Cnt As Byte, ByVal Sdays As Byte) ' fix 2months apod & opak & aprovisionment period
        Dim K As Byte = Cnt
        ' Only the first slot of type 0 or 10 whose package is not "025" is split. Idays(0) gets
        ' no slot of its own; its share stays in the original slot.
        For I = 0 To 18
            If (Apd.Types(I) = 0 Or Apd.Types(I) = 10) And Apd.Paketo(I) <> "025" Then
                For J = 1 To 9
                    If Kin.Idays(J) <> 0 Then
                        Apd.Types(K) = Apd.Types(I)
                        ' Each period gets Idays(J)/Sdays of the amounts, for example 20 days with
                        ' Idays(J) = 5 and Sdays = 20 gives 5 days.
                        Apd.Days(K) = CByte(RoundNum(Apd.Days(I) * (Kin.Idays(J) / Sdays), 0))
                        Apd.Hmer(K) = Apd.Hmer(I)
                        Apd.Apod(K) = RoundNum(Apd.Apod(I) * Kin.Idays(J) / Sdays, 0)
                        Apd.Eisf(K, 0) = RoundNum(Apd.Eisf(I, 0) * Kin.Idays(J) / Sdays, 0)
                        Apd.Eisf(K, 1) = RoundNum(Apd.Eisf(I, 1) * Kin.Idays(J) / Sdays, 0)
                        Apd.Eee(K) = RoundNum(Apd.Eee(I) * Kin.Idays(J) / Sdays, 0)
                        Apd.Mee(K) = RoundNum(Apd.Mee(I) * Kin.Idays(J) / Sdays, 0)
                        Apd.Kyriak(K) = Apd.Kyriak(I)
                        Apd.Paketo(K) = Apd.Paketo(I)
                        Apd.Epik(K) = Apd.Epik(I)
                        ' Iproslipsi and Iapoxorisi are YYYYMMDD; a date is converted to DDMMYYYY
                        ' and stored only when it falls in Kmonth/Ketos.
                        If Val(Mid(Kin.Iproslipsi(J), 5, 2)) = Kin.Kmonth And Val(Mid(Kin.Iproslipsi(J), 1, 4)) = Kin.Ketos Then Apd.Adate(K) = Mid(Kin.Iproslipsi(J), 7, 2) & Mid(Kin.Iproslipsi(J), 5, 2) & Mid(Kin.Iproslipsi(J), 1, 4)
                        If Val(Mid(Kin.Iapoxorisi(J), 5, 2)) = Kin.Kmonth And Val(Mid(Kin.Iapoxorisi(J), 1, 4)) = Kin.Ketos Then Apd.Edate(K) = Mid(Kin.Iapoxorisi(J), 7, 2) & Mid(Kin.Iapoxorisi(J), 5, 2) & Mid(Kin.Iapoxorisi(J), 1, 4)
                        K = CByte(K + 1)
                        If K > 18 Then Exit For
                    End If
                Next J
                Exit For
            End If
        Next I
        ' This second pass must visit the same slot and the same J values as the first, including
        ' the stop at slot 18, so each share is subtracted from its source.
        K = Cnt
        For I = 0 To 18
            If (Apd.Types(I) = 0 Or Apd.Types(I) = 10) And Apd.Paketo(I) <> "025" Then
                For J = 1 To 9
                    If Kin.Idays(J) <> 0 Then
                        ' The original keeps the remainder, so source and new slots still sum to
                        ' the pre-split amounts: 20 - 5 leaves 15 days.
                        Apd.Days(I) = Apd.Days(I) - Apd.Days(K)
                        Apd.Apod(I) = Apd.Apod(I) - Apd.Apod(K)
                        Apd.Eisf(I, 0) = Apd.Eisf(I, 0) - Apd.Eisf(K, 0)
                        Apd.Eisf(I, 1) = Apd.Eisf(I, 1) - Apd.Eisf(K, 1)
                        Apd.Eee(I) = Apd.Eee(I) - Apd.Eee(K)
                        Apd.Mee(I) = Apd.Mee(I) - Apd.Mee(K)
                        K = CByte(K + 1)
                        If K > 18 Then Exit For
                    End If
                Next J
                Exit For
            End If
        Next I
    End Sub

End Module
