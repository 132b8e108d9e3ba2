' CalcMis recalculates a Kinrec record in place. First it loads the parameters for the record's
' year, then shows warnings and handles the lock flags. It then sends the record to a calculation
' routine chosen by Kin.IypalOrom. When the record is not locked, it rebuilds the 60-slot A arrays
' from up to five "0001" fund slots through CalcApd. After a few adjustments it totals the record
' with CalcKinSums, and totals again after CalcEisfAll when that applies. CalcErgYpalOrom fills
' the shared values Sdates, Shours, Asthdays, Apodoxes, OrMisth and OrTekm, which CalcAll or
' CalcApol read when they are called at its end.
Option Strict Off
Option Explicit On

Imports ADODB
Imports VB = Microsoft.VisualBasic
Partial Module LbCalcMis
	'  Calculates vals for Kin

    Public Sub CalcMis(ByRef Kin As Kinrec, ByVal CalcType As Byte, Optional ByVal Anadr As Boolean = False, Optional ByVal ShowMess As Boolean = True, Optional ByVal Oikodom As Boolean = False)
        ' Any runtime error shows its number and text, and Resume Next carries on with the next
        ' statement, so the calculation finishes with whatever values it has.
        On Error GoTo err_
        ' Parameters are reloaded only when the record's year differs from the loaded one, so
        ' every later step uses that year's values.
        If Kin.Ketos <> GlParam.Etos Then Lbprog.LoadParam(Kin.Ketos)

        ' Kflag is a bit set: 4, 2 and 1 each give their own message, so Kflag = 6 shows two
        ' messages.
        If Kin.Kflag <> 0 And ShowMess Then
            If Kin.Kflag And 4 Then MsgBox("Η κίνηση έχει εκτυπωθεί στην Α.Π.Δ.", vbInformation, "ΠΡΟΣΟΧΗ")
            If Kin.Kflag And 2 Then MsgBox("Η κίνηση έχει εκτυπωθεί στην Οριστική Φόρου", vbInformation, "ΠΡΟΣΟΧΗ")
            If Kin.Kflag And 1 Then MsgBox("Η κίνηση έχει εκτυπωθεί στην Προσωρινή Φόρου", vbInformation, "ΠΡΟΣΟΧΗ")
        End If
        ' With messages on, answering No leaves the record untouched; in silent mode both locks
        ' are cleared without asking.
        If (Kin.Klockrec = 1) And (CalcType = 1) Then
            If ShowMess Then
                If MsgBox("Να επανυπολογιστούν τα στοιχεία της κίνησης", vbYesNo + vbInformation, "ΠΡΟΣΟΧΗ") = vbNo Then
                    Exit Sub
                End If
            End If
            Kin.Klockrec = 0 : Kin.KlockApd = 0
        End If
        ' The APD lock is always cleared in silent mode, but only on Yes otherwise; if it stays 1,
        ' the A-array rebuild below is skipped.
        If Kin.KlockApd = 1 Then
            If ShowMess Then
                If MsgBox("Να επανυπολογιστούν τα στοιχεία της Α.Π.Δ.", vbYesNo + vbInformation, "ΠΡΟΣΟΧΗ") = vbYes Then
                    Kin.KlockApd = 0
                End If
            Else
                Kin.KlockApd = 0
            End If
        End If
        If ShowMess Then
            ' Only the first matching slot is reported, and only when GlComp.Ckad(1) is blank.
            For I = 0 To 11
                If Trim(Kin.Kpaket(I)) <> "" And Kin.KtamEpik(I) = 1 And Kin.Ktameio(I) = "0001" And Trim(GlComp.Ckad(1)) = "" Then
                    ErrMess(142, "", "", 0)
                    Exit For
                End If
            Next
        End If
        If Kin.Koikodom = 1 And ShowMess And Not Oikodom Then MsgBox("Ο εργαζόμενος ανήκει σε αλλο κύκλωμα.", vbCritical + vbOKOnly, "ΠΡΟΣΟΧΗ")

        ' IypalOrom values 0, 1, 2 and 6 go to CalcErgYpalOrom only when EergTyp is 3 or less,
        ' otherwise to CalcNayft; values outside 0 to 6 run no calculation here.
        Select Case Kin.IypalOrom
            Case 0, 1, 2, 6 : If Kin.EergTyp <= 3 Then
                    CalcErgYpalOrom(Kin, CalcType, Anadr, ShowMess)
                    ' When either klash condition holds, the calculation runs a second time, after
                    ' CalcHmAsf (skipped when IcalcType is 2), so it is repeated on the record as
                    ' changed in between.
                    If (Kin.IasfKlash = 1 And Kin.Kapod <> 8) _
                    Or (GlComp.CuseKlash <> 0 And Kin.IuseKlash = 1 And Kin.Iplhres = 0) Then
                        If Kin.IcalcType <> 2 Then CalcHmAsf(Kin)
                        CalcErgYpalOrom(Kin, CalcType, Anadr, ShowMess)
                    End If
                Else
                    CalcNayft(Kin, CalcType, Anadr, ShowMess)
                End If
            Case 3 : CalcElefEpag(Kin, CalcType)
            Case 4 : CalcEmpEpix(Kin, CalcType)
            Case 5 : CalcTritoi(Kin, CalcType)
        End Select

        ' All 60 slots are reset first, with Atype -1 marking a free slot; Aeee is kept when Ikad
        ' is "0810".
        If Kin.KlockApd = 0 And Not Anadr _
           And Kin.Kapod <> 4 And Kin.Kapod <> 5 And Kin.Kapod <> 7 Then
            For I = 0 To 59 : Kin.Atype(I) = -1 : Kin.Adays(I) = 0 : Kin.Ahmer(I) = 0
                Kin.Aapod(I) = 0 : Kin.AergazAx(I) = 0 : Kin.AergodAx(I) = 0 : Kin.Amee(I) = 0
                Kin.Akyriak(I) = 0 : Kin.Apos(I) = 0 : Kin.Apaket(I) = "" : Kin.Aepik(I) = 0
                Kin.Aapo(I) = "" : Kin.Aeos(I) = ""
                If Kin.Ikad <> "0810" Then Kin.Aeee(I) = 0
            Next
            ' Opak takes the first "0001" slot's package, and Cnt stops after five CalcApd calls.
            ' PosTam is 1 only for the first call; for example, with "0001" in slots 2, 5 and 7,
            ' slot 2 runs with PosTam = 1 and slots 5 and 7 with 0.
            Opak = "" : Dim Cnt As Byte = 0
            PosTam = 1
            For J = 0 To 11
                If Kin.Ktameio(J) = "0001" Then
                    If Opak = "" Then Opak = Kin.Kpaket(J)
                    CalcApd(Kin, J)
                    Cnt += 1
                    If Cnt >= 5 Then Exit For
                    PosTam = 0
                End If
            Next J
            If Appl.Quanetia Then
                ' A fraction strictly between 0 and 1 splits the slots: packages 133, 135, 2135
                ' and 242 are scaled by 1 - KdehPos and their Aeee is zeroed, while all others are
                ' scaled by KdehPos. With 0.25, Adays 200 becomes 150 or 50.
                If Kin.KdehPos > 0 And Kin.KdehPos < 1 Then
                    For I = 0 To 59
                        If Kin.Atype(I) <> -1 Then
                            If Trim(Kin.Apaket(I)) <> "133" And Trim(Kin.Apaket(I)) <> "135" _
                            And Trim(Kin.Apaket(I)) <> "2135" And Trim(Kin.Apaket(I)) <> "242" Then
                                Kin.Adays(I) = RoundNum(Kin.Adays(I) * Kin.KdehPos, 0)
                                Kin.Aapod(I) = RoundNum(Kin.Aapod(I) * Kin.KdehPos, 0)
                                Kin.Amee(I) = RoundNum(Kin.Amee(I) * Kin.KdehPos, 0)
                                If Trim(Kin.Apaket(I)) = "242" Then
                                    Kin.Aeee(I) = 0
                                End If
                            Else
                                Kin.Adays(I) = RoundNum(Kin.Adays(I) * (1 - Kin.KdehPos), 0)
                                Kin.Aapod(I) = RoundNum(Kin.Aapod(I) * (1 - Kin.KdehPos), 0)
                                Kin.Aeee(I) = 0
                                Kin.Amee(I) = RoundNum(Kin.Amee(I) * (1 - Kin.KdehPos), 0)
                            End If
                        End If
                    Next I
                End If
                ' Each later slot with the same Atype and trimmed package as an earlier used slot
                ' (Atype 6 excepted) adds only its AergazAx and AergodAx to the earlier slot and
                ' is then freed. Its days, earnings and other values are dropped.
                For I = 0 To 59 - 1
                    If Kin.Atype(I) <> -1 And Kin.Atype(I) <> 6 Then
                        For J = I + 1 To 59
                            If Kin.Atype(I) = Kin.Atype(J) And Trim(Kin.Apaket(I)) = Trim(Kin.Apaket(J)) Then
                                Kin.AergazAx(I) = Kin.AergazAx(I) + Kin.AergazAx(J) : Kin.AergodAx(I) = Kin.AergodAx(I) + Kin.AergodAx(J)
                                Kin.Atype(J) = -1 : Kin.Adays(J) = 0 : Kin.Ahmer(J) = 0 : Kin.Aapod(J) = 0 : Kin.AergazAx(J) = 0 : Kin.AergodAx(J) = 0
                                Kin.Aeee(J) = 0 : Kin.Amee(J) = 0 : Kin.Akyriak(J) = 0 : Kin.Apaket(J) = "" : Kin.Aepik(J) = 0 : Kin.Aapo(J) = "" : Kin.Aeos(J) = ""
                            End If
                        Next J
                    End If
                Next I
            End If
        End If
        ' Positions 2 to 29 of Kstype map to Ksposo rows 0 to 27. At the first "Τ", both amounts
        ' move into KepidT unless KepidT is already set; they are then zeroed in either case.
        For I = 1 To 28
            If Mid(Kin.Kstype, I + 1, 1) = "Τ" And (Kin.Kapod = 0 Or Kin.Kapod = 6) Then
                If Kin.KepidT = 0 Then Kin.KepidT = Kin.Ksposo(I - 1, 0) + Kin.Ksposo(I - 1, 1)
                Kin.Ksposo(I - 1, 0) = 0 : Kin.Ksposo(I - 1, 1) = 0
                Exit For
            End If
        Next
        'Επιδόματα οΑΕΔ
        If Kin.Kepid <> "" And PosExist And Not Anadr Then CalcEpidOAED(Kin, ShowMess)

        ' CalcTsmede runs only when Kprog(1) falls in the record's own year and month.
        If CalcType <> 2 And Kin.Itsmede = 1 And Kin.Kapod = 0 _
           And Year(Kin.Kprog(1)) = Kin.Ketos And Month(Kin.Kprog(1)) = Kin.Kmonth Then CalcTsmede(Kin)
        If Kin.Kapod = 8 Then CalcApdOAED(Kin)

        ' The totals are computed before CalcEisfAll and again after it, so the final sums include
        ' the solidarity contribution.
        CalcKinSums(Kin)
        If Kin.Ketos >= 2012 And (Kin.IypalOrom <= 2 Or (Kin.IypalOrom = 4 And Kin.Ketos >= 2014)) _
            And Kin.Kapod <> 5 And Kin.IeisfAll = 0 And Kin.Iekath <> 3 Then
            'Εισφορά Αλληλεγγύης
            CalcEisfAll(Kin)
            CalcKinSums(Kin)
        End If

        ' Kapod 0 or 6 is checked for every slot; Kapod 1 to 3, 10 and 11 only where KallKin is 1.
        ' Error 84 is raised once, for the first slot that has a KtamCod but all four contribution
        ' amounts at zero.
        If ShowMess And Not Appl.Quanetia Then
            For I = 0 To 11
                If (Kin.Kapod = 0 Or Kin.Kapod = 6 Or ((Kin.Kapod >= 1 And Kin.Kapod <= 3) Or Kin.Kapod = 10 Or Kin.Kapod = 11) _
                    And Kin.KallKin(I) = 1) And Kin.Sapod <> 0 Then
                    If Trim(Kin.KtamCod(I)) <> "" And (Kin.KergazAx(I, 0) + Kin.KergazAx(I, 1) + Kin.KergodAx(I, 0) + Kin.KergodAx(I, 1) = 0) Then
                        ErrMess(84, "", "", 0)
                        Exit For
                    End If
                End If
            Next
        End If
        On Error GoTo 0
        Exit Sub
err_:
        MsgBox(Err.Number & " " & Err.Description, vbCritical + vbOKOnly, "ΠΡΟΣΟΧΗ !!!")
        Resume Next
    End Sub


    ''' <summary>
    ''' Fills the shared pay and rate values for the salaried and wage cases, then hands over to
    ''' CalcAll, or to CalcApol when Kapod is 5.
    ''' </summary>
    Private Sub CalcErgYpalOrom(ByRef Kin As Kinrec, ByVal CalcType As Byte, ByVal Anadr As Boolean, ByVal ShowMess As Boolean)
        ' Captured before CalcAsth runs; each absence total is weighted by 100 on top of the base
        ' days or hours.
        Sdates = Kin.Khmeres + (Kin.KdtAsth(0) + Kin.KdtAsth(1) + Kin.KdtAsth(2) + Kin.KdtAsth(3) + Kin.KdtAsth(4) + Kin.KdtAsth(5)) * 100
        Shours = Kin.Khour + (Kin.KhrAsth(0) + Kin.KhrAsth(1) + Kin.KhrAsth(2) + Kin.KhrAsth(3) + Kin.KhrAsth(4) + Kin.KhrAsth(5)) * 100

        'CalcAsth Επιμερισμός απουσίας σε ώρες κλπ
        CalcAsth(Kin, CalcType, ShowMess)

        ' Absence days are tenths rounded to whole days, then scaled back by 10: KdtAsth values 30
        ' and 20 give 3 + 2 = 5, stored as 50.
        Asthdays = 0 : Asthhours = 0
        For I = 0 To 5
            Asthdays = Asthdays + RoundNum(Kin.KdtAsth(I) / 10, 0)
            Asthhours = Asthhours + Kin.KhrAsth(I)
        Next
        ' When no Khmeres is recorded under IeisfTekm, Kdays replaces the absence total before
        ' scaling.
        If Kin.Khmeres = 0 And Kin.Kdays <> Asthdays And Kin.IeisfTekm = 1 Then Asthdays = Kin.Kdays
        Asthdays = Asthdays * 10

        'Αποδοχές
        If Kin.IeisfTekm = 1 And Kin.IamoibTekm = 1 Then
            ' Iklash is used as the pay and is multiplied by 25 for daily-paid records (IypalOrom
            ' 1).
            If Kin.IasfKlash Then
                Apodoxes = Kin.Iklash
                If Kin.IypalOrom = 1 Then Apodoxes = Apodoxes * 25 'Aποδoχές ημερομ. με ασφάλιση κλάδου πχ ΝΝΕ
            Else
                If Not Anadr Then
                    Apodoxes = Kin.IergTtekm
                Else
                    Apodoxes = Kin.IergAtekm
                End If
            End If
        Else
            ' IergSymb replaces IergApod only when Anadr is set and IergSymb is nonzero.
            If Not Anadr Or (Anadr And Kin.IergSymb = 0) Then
                Apodoxes = Kin.IergApod
            Else
                Apodoxes = Kin.IergSymb
            End If
            If Mid(Kin.Ksepid, 1, 1) = "1" And Kin.Ksepidomata(0) > Apodoxes And Kin.IactSymb = 1 Then Apodoxes = Kin.Ksepidomata(0)
        End If
        ' Error 44 is shown when the pay comes from Ksepidomata(0) and exceeds 999900.
        If Apodoxes = Kin.Ksepidomata(0) And Apodoxes > 999900 And ShowMess Then ErrMess(44, Kin.Ccode, Kin.Ecode, 0)

        ' With zero pay the routine stops after error 19, and neither CalcAll nor CalcApol runs.
        If Apodoxes = 0 And Not Anadr And Kin.IypalOrom <> 6 And Kin.IeisfTekm = 0 And ShowMess And Kin.Kapod <> 5 Then
            ErrMess(19, Kin.Ccode, Kin.Ecode, 0)
            Exit Sub
        End If
        If (Kin.Kscode = "0121" Or Kin.Kscode = "0183" Or Kin.Kscode = "0186" Or Kin.Kscode = "0187" _
           Or Kin.Kscode = "0190" Or Kin.Kscode = "0998") _
              And Kin.Kapod >= 1 And Kin.Kapod <= 3 And Kin.Kdays <> 0 Then
            Dim Sapod As Integer = Apodoxes
            For I = 1 To 28
                If Mid(Kin.Ksepid, I + 1, 1) = "1" Then
                    Select Case Mid(Kin.Kstype, I + 1, 1)
                        Case "Α", "Δ", "Τ", "Σ" : Sapod = Sapod + Kin.Ksepidomata(I)
                        ' These allowances are prorated when not flagged in Ksypol and the base is
                        ' not above the pay: 10000 with base 100000 and pay 120000 adds 12000.
                        Case "Π", "Μ", "Ξ", "Ρ" : If (Mid(Kin.Ksypol, I + 1, 1) = "1") Or (Kin.Ksepidomata(0) > Apodoxes) Then Sapod = Sapod + Kin.Ksepidomata(I) _
                            Else Sapod = Sapod + RoundNum(Kin.Ksepidomata(I) / Kin.Ksepidomata(0) * Apodoxes, 0)
                    End Select
                End If
            Next
            ' Monthly totals are annualised and 100000 is added. A result of 3600000 or less gives
            ' 50000; 3650000 gives (3700000 - 3650000) / 2 = 25000; anything above 3700000 gives
            ' 0.
            Sapod = Sapod * 12 + 100000
            Select Case Sapod
                Case Is <= 3600000 : Apodoxes = 50000
                Case 3600001 To 3700000 : Apodoxes = CInt((3700000 - Sapod) / 2)
                Case Else : Apodoxes = 0
            End Select
            ' Only the first flag of Ksepid and Ksypol is kept; the other 29 positions are set to
            ' "0".
            Kin.Ksepid = Mid(Kin.Ksepid, 1, 1) & StrDup(29, "0")
            Kin.Ksypol = Mid(Kin.Ksypol, 1, 1) & StrDup(29, "0")

        End If
        ' An hourly Korom is applied to IergHours in thousandths: Korom 500 with IergHours 40000
        ' gives 20000.
        If Kin.Korom <> 0 And Kin.IypalOrom = 2 And (Kin.Kapod = 3 Or Kin.Kapod = 6) Then
            Apodoxes = RoundNum(Kin.Korom * (Kin.IergHours / 1000), 0)
        End If
        ' Both rates stay 0 when IergHours is 0, so the divisions below never run with a zero
        ' divisor.
        OrMisth = 0 : OrTekm = 0
        If Kin.IergHours <> 0 Then
            ' For these listed IkadEid and package pairs, the pay is doubled and then divided by
            ' 1.2 for Kapod 3 or 6: IergTtekm 60000 gives 120000, then 100000.
            If ((Kin.IkadEid = "332095" And (Kin.Kpaket(0) = "4211" Or Kin.Kpaket(0) = "3310")) _
               Or (Kin.IkadEid = "332096" And (Kin.Kpaket(0) = "4212" Or Kin.Kpaket(0) = "3311")) _
               Or (Kin.IkadEid = "332097" And (Kin.Kpaket(0) = "4213" Or Kin.Kpaket(0) = "3312")) _
               Or (Kin.IkadEid = "332098" And (Kin.Kpaket(0) = "4214" Or Kin.Kpaket(0) = "3313")) _
               Or (Kin.IkadEid = "742021" And (Trim(Kin.Kpaket(0)) = "219" Or Kin.Kpaket(0) = "3181")) _
               Or (Kin.IkadEid = "742022" And (Trim(Kin.Kpaket(0)) = "223" Or Kin.Kpaket(0) = "3184")) _
               Or (Kin.IkadEid = "742031" And (Trim(Kin.Kpaket(0)) = "218" Or Kin.Kpaket(0) = "3180")) _
               Or (Kin.IkadEid = "742032" And (Trim(Kin.Kpaket(0)) = "222" Or Kin.Kpaket(0) = "3183"))) _
               And (Kin.Kapod = 1 Or Kin.Kapod = 2 Or Kin.Kapod = 3 Or Kin.Kapod = 6) Then
                Apodoxes = Kin.IergTtekm * 2
                If (Kin.Kapod = 3 Or Kin.Kapod = 6) Then Apodoxes = Apodoxes / 1.2
            End If
            ' Apodoxes 100000 over IergHours 40000 gives 100000 × 10 / 40000 = 25. The result is
            ' rounded to two decimals only for IypalOrom 2 after 2016.
            If Kin.IypalOrom <> 2 Or Kin.Ketos <= 2016 Then
                OrMisth = Apodoxes * 10 / Kin.IergHours
            Else
                OrMisth = Math.Round(Apodoxes * 10 / Kin.IergHours, 2)
            End If
            ' A 20% uplift applies only to this narrow case of partial, short-week,
            ' non-IypalOrom-2 records.
            If Kin.IcalcType = 0 And Kin.Iplhres = 1 And Kin.Ifull = 0 And Kin.Iweek <= 2 And Kin.IypalOrom <> 2 And Kin.IamoibTekm = 0 Then OrMisth = Math.Round(OrMisth * 1.2, 5)
            'Τακτικός Μισθός
            Select Case Kin.IypalOrom
                ' OrTekm divides the insured base by hours times 10, except for daily klash
                ' records, which use 250. Case 2 uses Kdays over the hour total and stays 0 when
                ' that total is 0.
                Case 0, 6 : If Kin.IasfKlash <> 0 Then
                        OrTekm = Math.Round(Kin.Iklash / Kin.IergHours * 10, 5)
                    Else
                        If Not Anadr Then OrTekm = Math.Round(Kin.IergTtekm / Kin.IergHours * 10, 5) Else OrTekm = Math.Round(Kin.IergAtekm / Kin.IergHours * 10, 5)
                    End If
                Case 1 : If Kin.IasfKlash <> 0 Then
                        OrTekm = Math.Round(Kin.Iklash / Kin.IergHours * 250, 5)
                    Else
                        If Not Anadr Then OrTekm = Math.Round(Kin.IergTtekm / Kin.IergHours * 10, 5) Else OrTekm = Math.Round(Kin.IergAtekm / Kin.IergHours * 10, 5)
                    End If
                Case 2 : If Kin.Khour + (Kin.KhrAsth(0) + Kin.KhrAsth(1) + Kin.KhrAsth(2) + Kin.KhrAsth(3) + Kin.KhrAsth(4) + Kin.KhrAsth(5)) * 100 <> 0 Then OrTekm = Math.Round(Kin.Kdays * (Kin.Iklash / (Kin.Khour + (Kin.KhrAsth(0) + Kin.KhrAsth(1) + Kin.KhrAsth(2) + Kin.KhrAsth(3) + Kin.KhrAsth(4) + Kin.KhrAsth(5)) * 100)) * 10, 5)
            End Select
        End If
        ' CalcAll and CalcApol read the shared values set above, so these must be prepared before
        ' either call.
        If Kin.Kapod <> 5 Then CalcAll(Kin, CalcType, Anadr) Else CalcApol(Kin, CalcType, ShowMess)
    End Sub
End Module
