Imports System.Drawing.Printing
Imports ADODB

Partial Public Class PrtTam
    Inherits Form

    'Subroutine for result with one £ï³
    Private Sub SumOne_WrtTEA(ByRef Eisf As Integer(,,), ByRef Sapod As Integer(,), ByRef Aapod As Integer(,), ByRef EisTyp As Byte(), ByRef Days As Short(,), ByRef K As Byte, ByRef Ap As Byte, ByRef Pos As Byte, ByRef Prtkin As Lbprog.Kinrec, ByRef M As Byte, ByRef RowFnd As Boolean, ByRef ComFnd As Boolean, ByRef Aeisf As Integer(,,), ByRef AeisTyp As Byte(,), ByRef AsApod As Integer(,), ByRef Aaapod As Integer(,), ByRef N As Byte)

        ' Both flags are set before any other work and never changed afterwards, so the caller
        ' always gets True for them.
        RowFnd = True
        ComFnd = True

        'ComboBox Choice
        Select Case Prtkin.Kapod
            'Kodikos ApodMisth
            Case Is = 0
                ' K copies Kapod only for 0–3 and 9–11; any other Kapod, including 8, leaves K at
                ' the value the caller passed in.
                K = 0
            Case Is = 1
                K = 1
            Case Is = 2
                K = 2
            Case Is = 3
                K = 3
            Case Is = 9
                K = 9
            Case Is = 10
                K = 10
            Case Is = 11
                K = 11
        End Select
        'Type 1.SerEid 2.NaytEid 3.AsfKef 4.AsfBas
        If Prtkin.IorioAsf = 0 Then EisTyp(K) = 4 Else EisTyp(K) = 3
        'ÅéóÝñ÷åôáé ìüíï ç áðïæÞìéùóç ùò ôá êúî áðïäïôéêéêÜ
        If (Prtkin.Kapod <> 8) Then
            ' Days accumulate only when K is 0 or 5; other columns get earnings but no day count.
            If (K = 0 Or K = 5) Then
                Days(Pos, K) = Days(Pos, K) + Prtkin.Kdays
            End If
            Sapod(Pos, K) = Sapod(Pos, K) + Prtkin.Kmisthos + Prtkin.KprosDoro + Prtkin.Kaxia3 + Prtkin.Kepidoma
            ' M is ByRef, so the caller sees it at 29 after this loop. Each pass adds both Ksposo
            ' columns unless the type character at position M+2 matches the compared letter, adds
            ' Kaxia only for M 0–11 and adds KepidAxia only for M 0–4.
            M = 0
            Do
                If Mid(Prtkin.Kstype, M + 2, 1) <> "Α" Then Sapod(Pos, K) += Prtkin.Ksposo(M, 0) + Prtkin.Ksposo(M, 1)
                If M <= 11 Then Sapod(Pos, K) += Prtkin.Kaxia(M)
                If M <= 4 Then Sapod(Pos, K) += Prtkin.KepidAxia(M) 'axia epid10,50,80
                M += 1
            Loop While M <= 28
            'Eisfora Type 1
            Eisf(Pos, K, 0) += Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)
            Eisf(Pos, K, 1) += Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)
            ' After this loop, Eisf at column K holds KergazAx and KergodAx minus the sum of
            ' YergazAx and YergodAx over entries 0–14 for index I.
            M = 0
            Do
                Eisf(Pos, K, 0) -= Prtkin.YergazAx(M, I)
                Eisf(Pos, K, 1) -= Prtkin.YergodAx(M, I)
                M += 1
            Loop While M <= 14
            'Eisfora Type 2
            If Prtkin.Kisol <> 0 Then
                ' Column 4 takes Kisol as earnings, plus exactly the monthly contributions just
                ' subtracted from column K, so the combined contribution total of K and 4 is
                ' unchanged.
                If Prtkin.IorioAsf = 0 Then EisTyp(4) = 4 Else EisTyp(4) = 3
                Sapod(Pos, 4) += Prtkin.Kisol

                M = 0
                Do
                    Eisf(Pos, 4, 0) += Prtkin.YergazAx(M, I)
                    Eisf(Pos, 4, 1) += Prtkin.YergodAx(M, I)
                    M += 1
                Loop While M <= 14
            End If
            If Prtkin.Kprim <> 0 Then
                ' Ap 0 selects row 0 of AeisTyp, AsApod, Aeisf and Aaapod; the Kapod 8 path uses
                ' row 1.
                Ap = 0
                AddRest_WrtTEA(Eisf, N, Sapod, Aapod, Aeisf, AeisTyp, AsApod, Aaapod, Prtkin, M, K, Ap, Pos)
            End If
        Else
            Ap = 1
            AddRest_WrtTEA(Eisf, N, Sapod, Aapod, Aeisf, AeisTyp, AsApod, Aaapod, Prtkin, M, K, Ap, Pos)
        End If


        ' IorioAsf 1 uses Kplaf(I,0) as the ceiling, and any other value uses Kplaf(I,1). For
        ' Sapod 3000 and a ceiling of 2500, Aapod becomes 2500. Column K+12 repeats the capped
        ' value, and column 4 is capped even when Kisol was zero.
        If Prtkin.IorioAsf = 1 Then
            If Sapod(Pos, K) > Prtkin.Kplaf(I, 0) Then Aapod(Pos, K) = Prtkin.Kplaf(I, 0) Else Aapod(Pos, K) = Sapod(Pos, K)
            Aapod(Pos, K + 12) = Aapod(Pos, K)
            If Sapod(Pos, 4) > Prtkin.Kplaf(I, 0) Then Aapod(Pos, 4) = Prtkin.Kplaf(I, 0) Else Aapod(Pos, 4) = Sapod(Pos, 4)
        Else
            If Sapod(Pos, K) > Prtkin.Kplaf(I, 1) Then Aapod(Pos, K) = Prtkin.Kplaf(I, 1) Else Aapod(Pos, K) = Sapod(Pos, K)
            Aapod(Pos, K + 12) = Aapod(Pos, K)
            If Sapod(Pos, 4) > Prtkin.Kplaf(I, 1) Then Aapod(Pos, 4) = Prtkin.Kplaf(I, 1) Else Aapod(Pos, 4) = Sapod(Pos, 4)
        End If

    End Sub


    'Subroutine for result with one £ï³
    Private Sub AddRest_WrtTEA(ByRef Eisf As Integer(,,), ByRef N As Byte, ByRef Sapod As Integer(,), ByRef Aapod As Integer(,), ByRef Aeisf As Integer(,,), ByRef AeisTyp As Byte(,), ByRef AsApod As Integer(,), ByRef Aaapod As Integer(,), ByRef Prtkin As Lbprog.Kinrec, ByRef M As Byte, ByRef K As Byte, ByRef Ap As Byte, ByRef Pos As Byte)

        'Note: Ap is the row and Semes is the column index
        'Y,Sap = yearly apodoxes from previous year
        N = 0
        ' N runs over entries 0–14; it is ByRef, so the caller's N ends at 15.
        Do

            ' With Kprim 0, every entry goes to the month-indexed rows. With Kprim nonzero,
            ' entries whose Ymonth equals Kmonth go to the Else branch instead.
            If Prtkin.Kprim = 0 Or (Prtkin.Kprim <> 0 And Prtkin.Kmonth <> Prtkin.Ymonth(N)) Then
                Dim Semes As Byte
                ' Entries 0–11 are placed by their Ymonth value; entries 12–14 use their own index
                ' as the column.
                If N > 11 Then Semes = N Else Semes = Prtkin.Ymonth(N)
                If Prtkin.IorioAsf = 0 Then AeisTyp(Ap, Semes) = 4 Else AeisTyp(Ap, Semes) = 3
                AsApod(Ap, Semes) += Prtkin.Ymisthos(N) + Prtkin.YprosDoro(N) + Prtkin.Yaxia3(N)
                AsApod(Ap, Semes) += Prtkin.Ysposo(N)
                M = 0
                Do
                    If M <= 11 Then
                        AsApod(Ap, Semes) += Prtkin.Yaxia(N, M)
                    End If
                    If M <= 4 Then
                        AsApod(Ap, Semes) += Prtkin.YepidAxia(N, M) 'axia epid10,50,80
                    End If
                    M += 1
                Loop While M <= 28
                Aeisf(Ap, Semes, 0) += Prtkin.YergazAx(N, I)
                Aeisf(Ap, Semes, 1) += Prtkin.YergodAx(N, I)
                ' Earnings are rebuilt from contributions. For contributions 150+250 and rates
                ' 1500+2500, the result is 400*1000000/4000 = 100000.
                Aaapod(Ap, Semes) = RoundNum((Aeisf(Ap, Semes, 0) + Aeisf(Ap, Semes, 1)) * (1000000.0 / (Prtkin.Kposost(I, 0) + Prtkin.Kposost(I, 1))), 0)
                'if the diafora of (semes apodoxes - semes epid.pion) is  5£ then no extra pion
                If Math.Abs(AsApod(Ap, Semes) - Aaapod(Ap, Semes)) <= 5 Then
                        ' For AsApod 1003 and a rebuilt 1000, the difference of 3 is within 5, so
                        ' the summed earnings replace the rebuilt figure.
                        Aaapod(Ap, Semes) = AsApod(Ap, Semes)
                    End If
            Else
                ' The record's own month is added into the current Pos,K totals, and its cap is
                ' recomputed with the same Kplaf column rule that SumOne_WrtTEA applies again
                ' afterwards.
                Sapod(Pos, K) += Prtkin.Ymisthos(N) + Prtkin.YprosDoro(N) + Prtkin.Yaxia3(N)
                Sapod(Pos, K) += Prtkin.Ysposo(N)
                M = 0
                Do
                    If M <= 11 Then
                        Sapod(Pos, K) += Prtkin.Yaxia(N, M)
                    End If
                    If M <= 4 Then
                        Sapod(Pos, K) += Prtkin.YepidAxia(N, M) 'axia epid10,50,80
                    End If
                    M += 1
                Loop While M <= 28
                Eisf(Pos, K, 0) += Prtkin.YergazAx(N, I)
                Eisf(Pos, K, 1) += Prtkin.YergodAx(N, I)
                If Prtkin.IorioAsf = 1 Then
                    If Sapod(Pos, K) > Prtkin.Kplaf(I, 0) Then Aapod(Pos, K) = Prtkin.Kplaf(I, 0) Else Aapod(Pos, K) = Sapod(Pos, K)
                Else
                    If Sapod(Pos, K) > Prtkin.Kplaf(I, 1) Then Aapod(Pos, K) = Prtkin.Kplaf(I, 1) Else Aapod(Pos, K) = Sapod(Pos, K)
                End If
            End If


            N += 1 'loop members in array of monthly values
        Loop While N <= 14
    End Sub

End Class
