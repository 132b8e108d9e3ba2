Imports ADODB
Imports System.Math
Partial Public Class PrtTam
    Inherits System.Windows.Forms.Form

    Private Sub SumOne_WrtNewTEAPEP(ByRef RowFnd As Boolean, ByRef ComFnd As Boolean, ByRef Prtkin As Lbprog.Kinrec, ByRef K As Byte, ByRef EisTyp() As Byte, ByRef Days() As Short, ByRef Yper As Integer, ByRef YpApod() As Integer, ByRef Sapod() As Integer, ByRef AsApod As Integer, ByRef M As Byte, ByRef Eisf(,) As Integer, ByRef Aapod() As Integer, ByRef ApoEt() As Short, ByRef ApoMon() As Byte, ByRef Aeisf(,) As Integer, ByRef TaApod As Integer)
        RowFnd = True : ComFnd = True
        ' A Kapod value not listed leaves K as it was from the previous call.
        Select Case Prtkin.Kapod
            Case 0, 6
                K = 0
            Case 1 : K = 2
            Case 2 : K = 1
            Case 3 : K = 3
            Case 8 : K = 5
        End Select

        ' Each record overwrites the flag, so the last record summed for this slot decides it.
        If Prtkin.Kbarea(I) = 0 Then EisTyp(K) = 1 Else EisTyp(K) = 2     'By writing only the last

        'Αποδοχές μισθωτοί, γραφεία κλπ
        If Prtkin.Kapod <> 8 Then                                       'If not Ανάδρομο
            If K = 0 Then                                               'Αποδοχές Μισθωτών
                Days(K) += Prtkin.Kdays
                ' Hours are held in hundredths: 850 + 400 = 1250 gives 12.5 before rounding. Yper
                ' and YpApod are overwritten, not added.
                Yper = RoundNum((Prtkin.Khours(1) + Prtkin.Khours(2) + Prtkin.Khours(3) + Prtkin.Khours(4) _
                                  + Prtkin.Khours(8) + Prtkin.Khours(9) + Prtkin.Khours(10) + Prtkin.Khours(11)) _
                                  / 100, 0)
                YpApod(0) = Prtkin.Kaxia(1) + Prtkin.Kaxia(2) + Prtkin.Kaxia(3) + Prtkin.Kaxia(4) _
                                      + Prtkin.Kaxia(8) + Prtkin.Kaxia(9) + Prtkin.Kaxia(10) + Prtkin.Kaxia(11)
                YpApod(1) = Prtkin.Kaxia(0)
            End If
            '< Πρόσθετης απασχόλησης (2 είσοδο STYPE=Β και Ε σημαίνει Εισοδ>
            Sapod(K) += Prtkin.Kmisthos + Prtkin.KprosDoro + Prtkin.Kaxia3 + Prtkin.Kepidoma
            AsApod = Prtkin.Kaxia3 + Prtkin.Kepidoma        'H > Πρόσθετη (που δεν είναι Δώρο)
            For M = 0 To 28
                ' Mid is 1-based, so M 0..28 reads characters 2..30 of Kstype. Entries marked "Α"
                ' are left out.
                If Mid(Prtkin.Kstype, M + 2, 1) <> "Α" Then
                    Sapod(K) += Prtkin.Ksposo(M, 0) + Prtkin.Ksposo(M, 1)
                    If K = 0 Then
                        AsApod += Prtkin.Ksposo(M, 1)
                    End If
                End If
                '< Συντάξεις >
                If M <= 11 Then Sapod(K) += Prtkin.Kaxia(M)
                If M <= 4 Then Sapod(K) += Prtkin.KepidAxia(M)
            Next

            '---------- Υπολογισμοί για Ανταποδοτικό (και για Άλλα εισοδήματα για Ισόλογα)-------------
            Eisf(K, 0) += Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)        'Συν ΕΡΓΑΖ.Λ συν ΕΡΓΑΖ.Νν      Asf(K,0)
            Eisf(K, 1) += Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)        'Συν ΕΡΓΟΔ.Α συν ΕΡΓΟΔ.Α       Asf(K,1)
            ' Back pay contributions for all 15 branches are taken off here and counted in slot 5
            ' instead.
            For M = 0 To 14
                Eisf(K, 0) -= Prtkin.YergazAx(M, I)                             'Πλην Ανάδρομο στους 12
                Eisf(K, 1) -= Prtkin.YergodAx(M, I)                             'Πλην Ανάδρομο στους 12
            Next

            ' Insurable earnings are total contributions over the combined rate, which is scaled
            ' by 1,000,000. For example, 10,000 + 20,000 at rates 100,000 + 200,000 (0.3) gives
            ' 100,000.
            Aapod(K) = RoundNum((Eisf(K, 0) + Eisf(K, 1)) / ((Prtkin.Kposost(I, 0) + Prtkin.Kposost(I, 1)) / 1000000), 0)
            ' Insurable earnings never exceed the gross amount paid in that slot.
            If Aapod(K) > Sapod(K) Then Aapod(K) = Sapod(K)

            'Εισοδήματα από Ισόλογα
            If Prtkin.Kisol <> 0 Then
                If Prtkin.Kbarea(I) = 0 Then EisTyp(4) = 1 Else EisTyp(4) = 2
                Sapod(4) += Prtkin.Kisol
                For M = 0 To 14
                    Eisf(4, 0) += Prtkin.YergazAx(M, I)                         'Συν ΕΡΓΑΣ ΛΟΙΠΩΝ (πλην Ανάδροµο)     Asf(4,0)
                    Eisf(4, 1) += Prtkin.YergodAx(M, I)                         'Συν ΕΡΓΟΔΟΣ ΛΟΙΠΩΝ (πλην Ανάδροµο)    Asf(4,1)
                Next
                Aapod(4) = RoundNum((Eisf(4, 0) + Eisf(4, 1)) / ((Prtkin.Kposost(I, 0) + Prtkin.Kposost(I, 1)) / 1000000), 0)
                If Aapod(4) > Sapod(4) Then Aapod(4) = Sapod(4)
            End If

            '< Εισοδ.Μη Κατανεμημένων - (Ουσ.Παροχ.)
            If Prtkin.Kprim <> 0 Then
                If Prtkin.Kbarea(I) = 0 Then EisTyp(6) = 1 Else EisTyp(6) = 2
                Sapod(6) += Prtkin.Kprim
                For M = 0 To 14
                    'Λογιστικά όλα εργασία και όλα ανάδροµο
                    'Βάζουµε εδώ το µεικτό πραγµατικό.
                    Eisf(6, 0) += Prtkin.YergazAx(M, I)  'Πλην ΕΡΓΑΣ ΑΝΑΔΡΟΜΟ ΞΕΚΩΡΙΣΤΑ
                    Eisf(6, 1) += Prtkin.YergodAx(M, I)  'Πλην ΕΡΓΟΔ ΑΝΑΔΡΟΜΟ ΞΕΚΩΡΙΣΤΑ
                Next
                Aapod(6) = RoundNum((Eisf(6, 0) + Eisf(6, 1)) / ((Prtkin.Kposost(I, 0) + Prtkin.Kposost(I, 1)) / 1000000), 0)
                If Aapod(6) > Sapod(6) Then Aapod(6) = Sapod(6)
                ApoEt(0) = Prtkin.KprEt(0) : ApoEt(1) = Prtkin.KprEt(1) 'Από, Προς.
                ApoMon(0) = Prtkin.KprMon(0) : ApoMon(1) = Prtkin.KprMon(1)   'Παλαιό(1)=,Νέο(0)
            End If
        Else                            '<ΑΝΑΔΡΟΜΟ - με συμπληρωτικό και Τοκομερίδιο>
            If Prtkin.Kbarea(I) = 0 Then EisTyp(5) = 1 Else EisTyp(5) = 2
            Sapod(5) += Prtkin.Kanadrom
            For M = 0 To 14
                Eisf(5, 0) += Prtkin.YergazAx(M, I)  'Πλην ΕΡΓΑΣ ΑΝΑΔΡΟΜΟ ΞΕΚΩΡΙΣΤΑ
                Eisf(5, 1) += Prtkin.YergodAx(M, I)  'Πλην ΕΡΓΟΔ ΑΝΑΔΡΟΜΟ ΞΕΚΩΡΙΣΤΑ
                Aeisf(M, 0) += Prtkin.YergazAx(M, I)                            'Για όλους τους κλάδους
                Aeisf(M, 1) += Prtkin.YergodAx(M, I)                           'ΙΙ Για όλους τους κλάδους
            Next
            ' A zero back pay amount keeps the earlier Aapod(5) but still adds its contributions.
            If Prtkin.Kanadrom <> 0 Then
                Aapod(5) = RoundNum((Eisf(5, 0) + Eisf(5, 1)) / ((Prtkin.Kposost(I, 0) + Prtkin.Kposost(I, 1)) / 1000000), 0)
                If Aapod(5) > Sapod(5) Then Aapod(5) = Sapod(5)
            End If
            ApoEt(2) = Prtkin.KanEt(0) : ApoEt(3) = Prtkin.KanEt(1)   'Από, Προς.
            ApoMon(2) = Prtkin.KanMon(0) : ApoMon(3) = Prtkin.KanMon(1)
        End If

        ' Only the salaried slot gets this net figure, after additional pay and overtime are taken
        ' off.
        If K = 0 Then TaApod = Sapod(0) - AsApod - YpApod(0) - YpApod(1)
    End Sub

End Class
