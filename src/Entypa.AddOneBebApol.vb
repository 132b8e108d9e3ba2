' Adds one result record from the shared recordset RstRslt1 to running totals in the shared Beb
' and Dimina structures, reading each value by a fixed field position. AddOneBeb adds the record
' to column Index of the Beb totals. It splits coded amounts by looking up packed codes in the Epi
' and Tam tables through RstRslt2 on MisCon, and two paths return early to fill or prorate
' per-slot arrays instead. AddOneApol sums a fixed run of fields plus flagged extras and writes a
' capped total into row 0 of Dimina. Each lookup opens and then closes RstRslt2, so it must be
' closed when either procedure is called.
Partial Public Class Entypa
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Index picks the column of the S-prefixed Beb arrays that gets this record's amounts. S
    ''' tracks the same total added to Sapod(Index), and Sa tracks the part credited to collected
    ''' StamEisf codes, so the final adjustment can use their difference.
    ''' </summary>
    Private Sub AddOneBeb(ByVal Index As Byte)
        Dim J As Byte, K As Byte, S As Long, Sa As Long, Stam As Boolean
        Stam = False
        If Strings.Right(Appl.SerialNo, 5) = "50061" Then
            ' J becomes the first slot from 0 to 6 with no Aapod amount; if every slot is filled,
            ' J keeps its starting value of 0.
            For I = 0 To 6
                If Beb.Aapod(I) = 0 Then
                    J = I
                    Exit For
                End If
            Next I
            If RstRslt1.Fields(117).Value = 8 Then
                'Collect Amount Of Temp Deyar from Tmp..
                For I = 0 To 999
                    ' A Deyar entry must match both the code in field 123 and the period in field
                    ' 118, and only the first match is copied.
                    If (Deyar.Eafm(I) = Trim$(RstRslt1.Fields(123).Value)) And (Deyar.Eperiod(I) = RstRslt1.Fields(118).Value) Then
                        ' Deyar columns are shifted so its column 0 lands in slot J, filling slots
                        ' J to 6.
                        For K = J To 6
                            Beb.Aapod(K) = Deyar.Eapod(I, K - J)
                            Beb.Aetos(K) = Deyar.Etos(K - J)
                        Next K
                        Stam = True
                        Exit For
                    End If
                Next I
                If Stam Then
                    ' Column J first receives this record's amounts, net of field 115 and, when
                    ' field 122 is 1, also net of fields 120 and 121.
                    Beb.AtamEisf(0, J) = Beb.AtamEisf(0, J) + RstRslt1.Fields(90).Value + RstRslt1.Fields(102).Value - RstRslt1.Fields(115).Value - IIf(RstRslt1.Fields(122).Value = 1, RstRslt1.Fields(120).Value + RstRslt1.Fields(121).Value, 0)
                    Beb.AtamEisf(1, J) = Beb.AtamEisf(1, J) + RstRslt1.Fields(91).Value + RstRslt1.Fields(103).Value
                    Beb.AtamEisf(2, J) = Beb.AtamEisf(2, J) + RstRslt1.Fields(92).Value + RstRslt1.Fields(104).Value
                    Beb.AtamEisf(3, J) = Beb.AtamEisf(3, J) + RstRslt1.Fields(93).Value + RstRslt1.Fields(105).Value
                    ' Columns J to 6 all start from column J before they are prorated.
                    For I = J To 6
                        Beb.AtamEisf(1, I) = Beb.AtamEisf(1, J)
                        Beb.AtamEisf(2, I) = Beb.AtamEisf(2, J)
                        Beb.AtamEisf(3, I) = Beb.AtamEisf(3, J)
                        Beb.AtamEisf(0, I) = Beb.AtamEisf(0, J)
                    Next I
                    I = J
                    Do While I <= 6
                        For K = 0 To 3
                            ' Each column is scaled by its share Aapod(I) of the record total in
                            ' field 16 and rounded to whole units; for example, 900 with Aapod 10
                            ' and field 16 of 30 gives 300.
                            Beb.AtamEisf(K, I) = RoundNum(Beb.AtamEisf(K, I) * (Beb.Aapod(I) / RstRslt1.Fields(16).Value), 0)
                        Next K
                        'Calculate Fmy
                        Beb.Afmy(I) = RoundNum((RstRslt1.Fields(80).Value + RstRslt1.Fields(81).Value) * (Beb.Aapod(I) / RstRslt1.Fields(16).Value), 0)
                        Beb.AeisfAll(I) = RoundNum(RstRslt1.Fields(124).Value * (Beb.Aapod(I) / RstRslt1.Fields(16).Value), 0)
                        I = I + 1
                    Loop
                End If
            End If
            ' If no Deyar entry matched, Stam is still False and the record falls through to the
            ' ordinary accumulation below.
            If Stam Then Exit Sub
        End If
        If Not Stam Then
            S = 0 : Sa = 0
            'Collect Amount Of Temp Deyar from Tit
            Mid(Beb.Speriod, RstRslt1.Fields(118).Value, 1) = "1"
            ' Type 8 records whose value in field 130 differs from Letos(0) are parked in the
            ' first empty slot from 0 to 2 instead of being added to the totals; if all three
            ' slots are full nothing is stored, and either way the sub returns.
            If (RstRslt1.Fields(130).Value <> Letos(0)) And (RstRslt1.Fields(117).Value = 8) Then
                For I = 0 To 2
                    If Beb.Aapod(I) = 0 Then
                        Beb.Aapod(I) = RstRslt1.Fields(16).Value
                        Beb.Afmy(I) = RstRslt1.Fields(80).Value + RstRslt1.Fields(81).Value
                        Beb.AeisfAll(I) = RstRslt1.Fields(124).Value
                        Beb.AtamEisf(0, I) = RstRslt1.Fields(90).Value + RstRslt1.Fields(102).Value - RstRslt1.Fields(115).Value - IIf(RstRslt1.Fields(122).Value = 1, RstRslt1.Fields(120).Value + RstRslt1.Fields(121).Value, 0)
                        Beb.AtamEisf(1, I) = RstRslt1.Fields(91).Value + RstRslt1.Fields(103).Value
                        Beb.Aetos(I) = RstRslt1.Fields(130).Value
                        Exit For
                    End If
                Next I
                Exit Sub
            End If
        End If
        ' From here S mirrors every amount added to Sapod(Index), and each later subtraction from
        ' Sapod is also taken from S.
        Beb.Sapod(Index) = Beb.Sapod(Index) + RstRslt1.Fields(119).Value
        S = S + RstRslt1.Fields(119).Value
        For I = 2 To 79
            Beb.Sapod(Index) = Beb.Sapod(Index) + RstRslt1.Fields(I).Value
            S = S + RstRslt1.Fields(I).Value
        Next I
        Beb.Sapod(Index) = Beb.Sapod(Index) + RstRslt1.Fields(84).Value + RstRslt1.Fields(85).Value + RstRslt1.Fields(86).Value + RstRslt1.Fields(87).Value + RstRslt1.Fields(88).Value
        S = S + RstRslt1.Fields(84).Value + RstRslt1.Fields(85).Value + RstRslt1.Fields(86).Value + RstRslt1.Fields(87).Value + RstRslt1.Fields(88).Value
        Beb.Sfmy(Index) = Beb.Sfmy(Index) + RstRslt1.Fields(80).Value + RstRslt1.Fields(81).Value
        Beb.SeisfAll = Beb.SeisfAll + RstRslt1.Fields(124).Value
        Beb.Sxart(Index) = Beb.Sxart(Index) + RstRslt1.Fields(82).Value
        Beb.Soga(Index) = Beb.Soga(Index) + RstRslt1.Fields(83).Value
        For I = 0 To 4
            If Trim$(Mid$(RstRslt1.Fields(89).Value, I * 4 + 1, 4)) <> "" Then
                RstRslt2.Open("Select EpFmy,EpAsf,EpPer,EpNomos,EpBeb From Epi Where Epcode='" + Replace(Mid$(RstRslt1.Fields(89).Value, I * 4 + 1, 4), "'", "''") + "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If RstRslt2.RecordCount > 0 Then
                    If RstRslt2.Fields(0).Value = 0 Then
                        ' When EpFmy is 0, a code with EpBeb of 1 is tracked separately, and any
                        ' other code has its amount taken back out of Sapod and S; a code with
                        ' nonzero EpFmy, or one not found, leaves its amount in place.
                        If RstRslt2.Fields(4).Value = 1 Then
                            'Check If Beb.SepidCod Contains New Cod
                            For J = 0 To 1
                                ' Up to two codes are kept: the amount joins the slot already
                                ' holding the code, or else the first empty slot; a third distinct
                                ' code is not recorded in the Sepid arrays, though its amount
                                ' stays in Sapod.
                                If Beb.SepidCod(J) = Trim$(Mid$(RstRslt1.Fields(89).Value, I * 4 + 1, 4)) Or Beb.SepidCod(J) = "" Then
                                    Beb.SepidCod(J) = Trim$(Mid$(RstRslt1.Fields(89).Value, I * 4 + 1, 4))
                                    Beb.SepidPer(J) = RstRslt2.Fields(2).Value
                                    Beb.SepidAsf(J) = RstRslt2.Fields(1).Value
                                    Beb.SepidNomos(J) = RstRslt2.Fields(3).Value
                                    Beb.SepidAxia(J, Index) = Beb.SepidAxia(J, Index) + RstRslt1.Fields(I + 84).Value
                                    Exit For
                                End If
                            Next J
                        Else
                            'Must Subtract Axia From Sapod
                            Beb.Sapod(Index) = Beb.Sapod(Index) - RstRslt1.Fields(I + 84).Value
                            S = S - RstRslt1.Fields(I + 84).Value
                        End If
                    End If
                End If
                RstRslt2.Close()
            End If
        Next I
        For I = 0 To 11
            If Trim$(Mid$(RstRslt1.Fields(114).Value, I * 4 + 1, 4)) <> "" Then
                RstRslt2.Open("Select TtamEpag,Ttameio,Tcalc,Cline From Tam Left Outer Join Codes On '10'+Tam.Ttameio=Codes.Ccode Where Tcode='" + Replace(Mid$(RstRslt1.Fields(114).Value, I * 4 + 1, 4), "'", "''") + "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If RstRslt2.RecordCount > 0 Then
                    ' Only codes with TtamEpag other than 1 and Tcalc of 0 are collected; amounts
                    ' for other codes found, or for codes missing from Tam, are not added to
                    ' anything.
                    If (RstRslt2.Fields(0).Value <> 1) And (RstRslt2.Fields(2).Value = 0) Then
                        For J = 0 To 3
                            ' Slots are keyed by Ttameio; when slots 0 to 2 hold other keys, slot
                            ' 3 is taken over by the new key and keeps adding to its existing
                            ' amount.
                            If (Beb.StamCod(J) = Trim$(RstRslt2.Fields(1).Value) Or Beb.StamCod(J) = "" Or J = 3) Then
                                'Collect It
                                Beb.StamCod(J) = Trim$(RstRslt2.Fields(1).Value)
                                Beb.StamPer(J) = Trim$(RstRslt2.Fields(3).Value)
                                Beb.StamEisf(J, Index) = (Beb.StamEisf(J, Index) + RstRslt1.Fields(I + 90).Value + RstRslt1.Fields(I + 102).Value)
                                Sa = (Sa + RstRslt1.Fields(I + 90).Value + RstRslt1.Fields(I + 102).Value)
                                Exit For
                            End If
                        Next J
                    End If
                End If
                RstRslt2.Close()
            Else
                ' A blank code position still adds its amounts, to slot 0, but not to Sa.
                Beb.StamEisf(0, Index) = (Beb.StamEisf(0, Index) + RstRslt1.Fields(I + 90).Value + RstRslt1.Fields(I + 102).Value)
            End If
        Next I
        ' These deductions come off column Index, where this record's contributions went.
        Beb.StamEisf(0, Index) = Beb.StamEisf(0, Index) - RstRslt1.Fields(115).Value - IIf(RstRslt1.Fields(122).Value = 1, RstRslt1.Fields(120).Value + RstRslt1.Fields(121).Value, 0)
        ' The adjustment applies only to column 0, only inside the year and period window tested
        ' here, and only when field 128 is nonzero. With D = S - Sa and fields 129 and 128 read as
        ' parts of 10000, the amount subtracted reduces to D × f129/10000 × f128/10000. For
        ' example, D = 1000, field 129 = 5000 and field 128 = 2000 give 1000 − (500 + 400) = 100.
        If ((Letos(0) = 2020 And RstRslt1.Fields(118).Value >= 6 And RstRslt1.Fields(118).Value <= 12) Or (Letos(0) = 2021 And RstRslt1.Fields(118).Value <= 12)) And RstRslt1.Fields(128).Value <> 0 And Index = 0 Then
            Beb.Sapod(Index) = Beb.Sapod(Index) - ((S - Sa) - ((S - Sa) * ((10000 - RstRslt1.Fields(129).Value) / 10000) + (S - Sa) * (RstRslt1.Fields(129).Value / 10000) * ((10000 - RstRslt1.Fields(128).Value) / 10000)))
        End If
    End Sub
    ''' <summary>
    ''' Fills row 0 of Dimina from the current record: column 1 holds the total, column 2 the total
    ''' capped at ApalFor, and columns 3 to 5 sums of field pairs.
    ''' </summary>
    Private Sub AddOneApol()
        Work = RstRslt1.Fields(83).Value
        For I = 2 To 63
            Work = Work + RstRslt1.Fields(I).Value
            If I <= 6 Then
                If Trim$(Mid$(RstRslt1.Fields(75).Value, (I - 2) * 4 + 1, 4)) <> "" Then
                    RstRslt2.Open("Select EpFmy From Epi Where Epcode='" + Replace(Mid$(RstRslt1.Fields(75).Value, (I - 2) * 4 + 1, 4), "'", "''") + "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                    If RstRslt2.RecordCount > 0 Then
                        If RstRslt2.Fields(0).Value = 1 Then
                            Work = Work + RstRslt1.Fields(I + 68).Value
                        End If
                    End If
                    RstRslt2.Close()
                End If
            End If
        Next I
        'Work= Total Filaktika
        'Fylaktika+Peritheriakes+Hmera Peritheriaka
        Dimina(0, 1) = Work
        ' For example, a Work of 1200 with ApalFor at 1000 stores 1000 in column 2, while column 1
        ' keeps 1200.
        If Work > ApalFor Then
            Dimina(0, 2) = ApalFor
        Else
            Dimina(0, 2) = Work
        End If
        Dimina(0, 3) = RstRslt1.Fields(64).Value + RstRslt1.Fields(65).Value
        Dimina(0, 4) = RstRslt1.Fields(66).Value + RstRslt1.Fields(67).Value
        Dimina(0, 5) = RstRslt1.Fields(68).Value + RstRslt1.Fields(69).Value
    End Sub
End Class
