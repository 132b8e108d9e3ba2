' Adds one record's pay amounts (PrtKin) into running total arrays that the caller passes by
' reference, and prints a line of final totals. SumOne_CalcProsMonth and SumApol_CalcProsMonth
' read Rslt(0), which must already sit on a row whose fifth field picks the target rows. For each
' deduction code they open and close Rslt(1) on the Epi table through MisCon. PrtTot_CalcProsMonth
' later formats Ysums values, held in hundredths, into one fixed-width line. Totals only grow
' across calls, so the caller must keep the arrays between records; the one exception is Asums(1),
' which is reset.
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop

Partial Module LbEktyp

#Region "Υπολογιμός Αθρόσιμων Τακτικών αποδοχών && Ανέξοφλητης Δόσης Απολυ. Μήνα"
    ''' <summary>
    ''' When ErgNo is 0, fills EntSums rows according to Rslt(0) field 4. Then it adds the record
    ''' either to Esums or, when Kapod is 8 and KanEt(1) differs from Ketos, to the A* totals. It
    ''' also rewrites PrtKin.Skrat as a side effect.
    ''' </summary>
    Private Sub SumOne_CalcProsMonth(ByRef PrtKin As Lbprog.Kinrec, _
                                                     ByRef Rslt() As ADODB.Recordset, _
                                                     ByVal ErgNo As Byte, _
                                                     ByRef EntSums(,) As Integer, _
                                                     ByRef Esums() As Integer, _
                                                     ByRef Enomos As String, _
                                                     ByRef Aapod As Integer, _
                                                     ByRef AtamEisf As Integer, _
                                                     ByRef Afmy As Integer, _
                                                     ByRef AeisfAll As Integer, _
                                                     ByRef Aetos As Short)

        ' Field 4 values other than 3 and 5 go to row 1, or to row 0 when the value is 4; values 3
        ' and 5 go to row 2.
        If ErgNo = 0 Then
            If Rslt(0).Fields(4).Value <> 3 And Rslt(0).Fields(4).Value <> 5 Then

                If Rslt(0).Fields(4).Value <> 4 Then
                    EntSums(1, 0) = EntSums(1, 0) + PrtKin.Sapod
                    EntSums(1, 1) = EntSums(1, 1) + PrtKin.Kfmy(0) + PrtKin.Kfmy(1)
                    EntSums(1, 7) = EntSums(1, 7) + PrtKin.KeisfAll
                Else
                    EntSums(0, 0) = EntSums(0, 0) + PrtKin.Sapod
                    EntSums(0, 1) = EntSums(0, 1) + PrtKin.Kfmy(0) + PrtKin.Kfmy(1)
                    EntSums(0, 7) = EntSums(0, 7) + PrtKin.KeisfAll
                    EntSums(0, 2) = EntSums(0, 2) + PrtKin.KergazXart + PrtKin.KergodXart
                    EntSums(0, 3) = EntSums(0, 3) + PrtKin.KergazOga + PrtKin.KergodOga
                End If

                ' For each code slot with KepFmy 0, an Epi row with EpBeb 0 takes KepidAxia back
                ' out of column 0 of the same row that Sapod was added to. Quotes are doubled to
                ' keep the SQL literal intact.
                For I = 0 To 4
                    If PrtKin.KepFmy(I) = 0 Then
                        Rslt(1).Open("Select EpBeb From Epi Where Epcode='" & _
                                                         Replace(PrtKin.KepidCod(I), "'", "''") & "'", _
                                                         MisCon, ADODB.CursorTypeEnum.adOpenKeyset, _
                                                         ADODB.LockTypeEnum.adLockReadOnly)
                        If Rslt(1).RecordCount > 0 Then
                            If Rslt(1).Fields(0).Value = 0 Then
                                If Rslt(0).Fields(4).Value <> 4 Then
                                    EntSums(1, 0) = EntSums(1, 0) - PrtKin.KepidAxia(I)
                                Else
                                    EntSums(0, 0) = EntSums(0, 0) - PrtKin.KepidAxia(I)
                                End If
                            End If
                        End If
                        Rslt(1).Close()
                    End If
                Next I

            Else
                ' The Integer sum is used as a Boolean: a nonzero total adds Sapod to column 0,
                ' and zero, e.g. Kfmy 0 and 0, adds it to column 9.
                If PrtKin.Kfmy(0) + PrtKin.Kfmy(1) Then _
                                    EntSums(2, 0) = EntSums(2, 0) + PrtKin.Sapod _
                                    Else _
                                    EntSums(2, 9) = EntSums(2, 9) + PrtKin.Sapod

                EntSums(2, 1) = EntSums(2, 1) + PrtKin.Kfmy(0) + PrtKin.Kfmy(1)
                EntSums(2, 2) = EntSums(2, 2) + PrtKin.KergazXart + PrtKin.KergodXart
                EntSums(2, 3) = EntSums(2, 3) + PrtKin.KergazOga + PrtKin.KergodOga
            End If


            ' Slots with KtamEpag not 1 and Kcalc 0 add both KergazAx columns. The same
            ' gross-minus-Keee-and-Kmee formula is repeated for Esums(1), AtamEisf and Skrat.
            For I = 0 To 11
                If PrtKin.KtamEpag(I) <> 1 And PrtKin.Kcalc(I) = 0 Then
                    EntSums(3, 10) = EntSums(3, 10) + PrtKin.KergazAx(I, 0) + PrtKin.KergazAx(I, 1)
                End If
            Next I
            EntSums(3, 10) = EntSums(3, 10) - PrtKin.Keee - IIf(PrtKin.Itsmede = 1, PrtKin.Kmee(0) + PrtKin.Kmee(1), 0)

        End If

        ' Saved so that the later scaling touches only this record's addition to Esums(6).
        Dim Esums6Prev As Integer = Esums(6)
        ' This test is the exact complement of the one below, so each record feeds either Esums or
        ' the A* totals, never both.
        If Not (PrtKin.Kapod = 8 And PrtKin.KanEt(1) <> PrtKin.Ketos) Then
            ' And binds tighter than Or, so this reads (field not 3 and not 5) Or a nonzero Kfmy
            ' sum.
            If Rslt(0).Fields(4).Value <> 3 And Rslt(0).Fields(4).Value <> 5 _
                    Or PrtKin.Kfmy(0) + PrtKin.Kfmy(1) <> 0 Then
                ' Sapod is split: Esums(7) takes SnoTakt and Esums(0) takes the rest, so together
                ' they grow by exactly Sapod.
                Esums(0) = Esums(0) + PrtKin.Sapod - PrtKin.SnoTakt
                Esums(7) = Esums(7) + PrtKin.SnoTakt
            Else
                Esums(6) = Esums(6) + PrtKin.Sapod
            End If

            For I = 0 To 11
                If PrtKin.KtamEpag(I) <> 1 And PrtKin.Kcalc(I) = 0 Then
                    Esums(1) = Esums(1) + PrtKin.KergazAx(I, 0) + PrtKin.KergazAx(I, 1)
                End If
                If I <= 4 Then
                    If PrtKin.KepFmy(I) = 0 And Trim(PrtKin.KepidCod(I)) <> "" Then
                        Rslt(1).Open("Select EpNomos,EpBeb From Epi Where Epcode='" & _
                                                     Replace(PrtKin.KepidCod(I), "'", "''") & "'", _
                                             MisCon, ADODB.CursorTypeEnum.adOpenKeyset, _
                                             ADODB.LockTypeEnum.adLockReadOnly)
                        If Rslt(1).RecordCount > 0 Then
                            ' EpBeb 1 moves the amount into Esums(6) when Ktakt(12+I) is 1 and
                            ' stores EpNomos in Enomos, where a later match overwrites an earlier
                            ' one. Any other EpBeb takes the amount off Esums(7).
                            If Rslt(1).Fields(1).Value = 1 Then
                                If PrtKin.Ktakt(12 + I) = 1 Then Esums(6) = Esums(6) + PrtKin.KepidAxia(I)
                                Enomos = Rslt(1).Fields(0).Value
                            Else
                                Esums(7) = Esums(7) - PrtKin.KepidAxia(I)
                            End If
                        End If
                        Rslt(1).Close()
                        ' This runs whatever the lookup found; together with the EpBeb 1 case it
                        ' moves the amount from Esums(0) to Esums(6).
                        If PrtKin.Ktakt(12 + I) = 1 Then Esums(0) = Esums(0) - PrtKin.KepidAxia(I)
                    End If
                End If
            Next I

        End If

        ' Only Kfmy(0) goes into Afmy, and Aetos is overwritten rather than summed.
        If PrtKin.Kapod = 8 And PrtKin.KanEt(1) <> PrtKin.Ketos Then

            Aapod = Aapod + PrtKin.Sapod
            For I = 0 To 11
                If PrtKin.KtamEpag(I) <> 1 And PrtKin.Kcalc(I) = 0 Then _
                                    AtamEisf = AtamEisf + PrtKin.KergazAx(I, 0) + PrtKin.KergazAx(I, 1)
            Next I
            AtamEisf = AtamEisf - PrtKin.Keee - IIf(PrtKin.Itsmede = 1, PrtKin.Kmee(0) + PrtKin.Kmee(1), 0)
            Afmy = Afmy + PrtKin.Kfmy(0)
            AeisfAll = AeisfAll + PrtKin.KeisfAll
            Aetos = PrtKin.KanEt(1)
        Else
            ' Esums(1) received the gross amounts in the loop above; here the same deductions come
            ' off, giving a net figure.
            Esums(1) = Esums(1) - PrtKin.Keee - IIf(PrtKin.Itsmede = 1, PrtKin.Kmee(0) + PrtKin.Kmee(1), 0)

            ' Skrat is reset and rebuilt from the same formula. Since PrtKin is ByRef, the caller
            ' sees the new value.
            PrtKin.Skrat = 0
            For I = 0 To 11
                If PrtKin.KtamEpag(I) <> 1 And PrtKin.Kcalc(I) = 0 Then _
                                    PrtKin.Skrat = PrtKin.Skrat + PrtKin.KergazAx(I, 0) + PrtKin.KergazAx(I, 1)
            Next I
            PrtKin.Skrat = PrtKin.Skrat - PrtKin.Keee - IIf(PrtKin.Itsmede = 1, PrtKin.Kmee(0) + PrtKin.Kmee(1), 0)

            ' The reduction needs a nonzero KposDec and either Kapod 0 or 6 within the listed year
            ' and month periods, or Kapod from 1 to 3.
            If PrtKin.KposDec <> 0 And ((PrtKin.Kapod = 0 Or PrtKin.Kapod = 6) And ( _
                                                         (PrtKin.Ketos = 2020 And PrtKin.Kmonth >= 6 _
                                                         And PrtKin.Kmonth <= 12) Or (PrtKin.Ketos = 2021 _
                                                         And PrtKin.Kmonth <= 12) Or (PrtKin.Ketos = 2022 _
                                                         And PrtKin.Kmonth <= 5)) Or _
                                                         (PrtKin.Kapod >= 1 And PrtKin.Kapod <= 3)) Then
                Dim ipoly As Integer
                ' The expression simplifies to ipoly*KposMon*KposDec/10^8. For example, ipoly
                ' 10000 with KposMon 5000 and KposDec 2000 gives 10000-5000-4000 = 1000, which is
                ' taken off both totals. EntSums(1,0) is reduced here even when ErgNo is not 0.
                ipoly = PrtKin.Sapod - PrtKin.Skrat
                EntSums(1, 0) = EntSums(1, 0) - RoundNum(ipoly - (ipoly * ((10000 - PrtKin.KposMon) / 10000)) - _
                              (ipoly * ((PrtKin.KposMon) / 10000) * ((10000 - PrtKin.KposDec) / 10000)), 0)
                Esums(0) = Esums(0) - RoundNum(ipoly - (ipoly * ((10000 - PrtKin.KposMon) / 10000)) - _
                              (ipoly * ((PrtKin.KposMon) / 10000) * ((10000 - PrtKin.KposDec) / 10000)), 0)
                ' This scales only this record's share of Esums(6) by the kept fraction. With
                ' 5000 and 2000 it keeps 90%. Assigning the Double back to Integer rounds it.
                Esums(6) = Esums6Prev + (Esums(6) - Esums6Prev) * ((10000 - PrtKin.KposMon) / 10000) + (Esums(6) - Esums6Prev) * ((PrtKin.KposMon) / 10000) * ((10000 - PrtKin.KposDec) / 10000)
            End If

            ' Kfmy(0) always goes to Esums(2); Kfmy(1) goes to Esums(8) when SnoTakt is nonzero
            ' and to Esums(2) otherwise.
            Esums(2) = Esums(2) + PrtKin.Kfmy(0)
            If PrtKin.SnoTakt Then _
                                Esums(8) = Esums(8) + PrtKin.Kfmy(1) Else _
                                Esums(2) = Esums(2) + PrtKin.Kfmy(1)
            Esums(3) = Esums(3) + PrtKin.KergazXart + PrtKin.KergodXart
            Esums(4) = Esums(4) + PrtKin.KergazOga + PrtKin.KergodOga
            Esums(5) = Esums(5) + PrtKin.KeisfAll
        End If

    End Sub
#End Region

#Region "Υπολογιμός Αθρόσιμων Αποδοχών Αποδείξεων"
    ''' <summary>
    ''' Adds one record to Asums and, when ErgNo is 0, to EntSums(1,9) and (1,10). Asums(1) is
    ''' zeroed on every call, so it never accumulates.
    ''' </summary>
    Private Sub SumApol_CalcProsMonth(ByRef Rslt() As ADODB.Recordset, _
                                                      ByRef PrtKin As Lbprog.Kinrec, _
                                                      ByVal ErgNo As Byte, _
                                                      ByRef EntSums(,) As Integer, _
                                                      ByRef Asums() As Integer)


        If ErgNo = 0 Then
            ' Column 9 holds Sapod net of both Kfmy values and column 10 holds those values, so
            ' together they equal Sapod.
            EntSums(1, 9) = EntSums(1, 9) + PrtKin.Sapod - PrtKin.Kfmy(0) - _
                                   PrtKin.Kfmy(1)
            EntSums(1, 10) = EntSums(1, 10) + PrtKin.Kfmy(0) + PrtKin.Kfmy(1)
        End If

        Asums(1) = 0
        Asums(0) = Asums(0) + PrtKin.Sapod
        Asums(2) = Asums(2) + PrtKin.Kfmy(0) + PrtKin.Kfmy(1)

        Asums(3) = Asums(3) + PrtKin.KergazXart + PrtKin.KergodXart
        Asums(4) = Asums(4) + PrtKin.KergazOga + PrtKin.KergodOga
        Asums(5) = Asums(5) + PrtKin.KeisfAll
        ' This uses the same Epi lookup as SumOne_CalcProsMonth, but blank codes are still queried
        ' here. EpBeb 0 reduces Asums(0) and, for ErgNo 0, EntSums(1,9).
        For I = 0 To 4
            If PrtKin.KepFmy(I) = 0 Then
                Rslt(1).Open("Select EpBeb From Epi Where Epcode='" & _
                                                   Replace(PrtKin.KepidCod(I), "'", "''") & "'", _
                                     MisCon, ADODB.CursorTypeEnum.adOpenKeyset, _
                                     ADODB.LockTypeEnum.adLockReadOnly)
                If Rslt(1).RecordCount > 0 Then
                    If Rslt(1).Fields(0).Value = 0 Then
                        Asums(0) = Asums(0) - PrtKin.KepidAxia(I)
                        If ErgNo = 0 Then EntSums(1, 9) = EntSums(1, 9) - PrtKin.KepidAxia(I)
                    End If
                End If
                Rslt(1).Close()
            End If
        Next I
    End Sub

#End Region

#Region "Εκτύπωση Τελικών Συνόλων Τακτικών Πληρωμών Πρόσκαιρου"
    ''' <summary>
    ''' Writes only when ErgNo is 1, surrounded by the marker strings the printer lines use.
    ''' </summary>
    Private Sub PrtTot_CalcProsMonth(ByRef Prt As Lbprint, _
                                                  ByRef Ysums() As Integer, _
                                                  ByVal ErgNo As Byte)

        If ErgNo = 1 Then
            Prt.PutLine(Space(123) & "2^   ", "")
            Lin(0) = "           Γενικά Σύνολα" & Space(34)
            ' Values are in hundredths, so 123456 prints as "1234.56", right-aligned to 10
            ' characters. Any text wider than its column becomes a row of asterisks.
            Wstr = VB.Format(Ysums(0) / 100, "######0.00")
            If Len(Wstr) > 10 Then Wstr = New String("*", 10)
            Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
            Lin(0) = Lin(0) & Wstr & " "

            Wstr = VB.Format(Ysums(1) / 100, "#####0.00")
            If Len(Wstr) > 9 Then Wstr = New String("*", 9)
            Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
            Lin(0) = Lin(0) & Wstr & " "

            ' The third column is the difference Ysums(0) minus Ysums(1), not a stored total.
            Wstr = VB.Format((Ysums(0) - Ysums(1)) / 100, "#####0.00")
            If Len(Wstr) > 10 Then Wstr = New String("*", 10)
            Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
            Lin(0) = Lin(0) & Wstr & " "

            Wstr = VB.Format(Ysums(2) / 100, "#####0.00")
            If Len(Wstr) > 9 Then Wstr = New String("*", 9)
            Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
            Lin(0) = Lin(0) & Wstr & " "

            Wstr = VB.Format(Ysums(5) / 100, "#####0.00")
            If Len(Wstr) > 9 Then Wstr = New String("*", 9)
            Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
            Lin(0) = Lin(0) & Wstr & " "


            ' The last column merges Ysums(3) and Ysums(4) and is followed by three spaces before
            ' the end marker.
            Wstr = VB.Format((Ysums(3) + Ysums(4)) / 100, "#####0.00")
            If Len(Wstr) > 9 Then Wstr = New String("*", 9)
            Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
            Lin(0) = Lin(0) & Wstr & "   "

            Prt.PutLine(Lin(0) & "2#   ", "")
        End If

    End Sub

#End Region

End Module
