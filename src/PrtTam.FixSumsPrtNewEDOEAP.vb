' Two routines turn a person's pay records into bucketed totals for the printout and then work out
' how much of those totals is taken off the contribution total. SumOne_PrtNewEDOEAP is called once
' per record and adds its amounts, days and contributions into the Apods, Eisf and Days arrays. It
' picks a bucket from Kapod and a slot from Thesh, and it stores bucket percentages in PosDec and
' PosMon. FixSums_PrtNewEDOEAP reads those arrays for slots 0 and 1 and splits each bucket's
' contributions into three parts by those percentages. It subtracts the third part from Teisf,
' using the ADODB connection MisCon to find period dates, so the records must be accumulated
' before it runs.
Option Strict Off
Option Explicit On
Imports adodb
Imports VB = Microsoft.VisualBasic
Imports ExcelApp = Microsoft.Office.Interop.Excel

Partial Public Class PrtTam
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Accumulates one record into the running totals. Apods and Eisf are summed across calls,
    ''' except bucket 4, which is overwritten. A Kapod value outside the listed cases leaves K at
    ''' whatever the caller passed in.
    ''' </summary>
    Private Sub SumOne_PrtNewEDOEAP(ByRef Thesh As Byte, ByRef Tdays As Integer, ByRef Tapod As Integer, ByRef Teisf As Integer, ByRef Apods(,) As Integer, ByRef Eisf(,,) As Integer, ByRef PrimDats As String, ByRef AsthDats As String, ByRef Days(,) As Short, ByRef Prtkin As Lbprog.Kinrec, ByRef K As Byte, ByRef RowFnd As Boolean, ByRef TamFnd As Boolean, ByRef ComFnd As Boolean, ByRef AnaDats As String, ByRef ApenDats As String, ByRef PosDec() As Long, ByRef PosMon() As Long)

        RowFnd = True : ComFnd = True : TamFnd = True

        ' Maps Kapod to a bucket: 0 and 6 share bucket 0, 1 to 3 map to themselves, 8 goes to 4,
        ' and 9 to 11 keep their own number. Only buckets 0 to 3 record PosDec and PosMon, which
        ' FixSums_PrtNewEDOEAP reads later for buckets 1 and 2.
        Select Case Prtkin.Kapod
            Case 0, 6
                K = 0 : PosDec(K) = Prtkin.KposDec : PosMon(K) = Prtkin.KposMon
            Case 1
                K = 1 : PosDec(K) = Prtkin.KposDec : PosMon(K) = Prtkin.KposMon
            Case 2
                K = 2 : PosDec(K) = Prtkin.KposDec : PosMon(K) = Prtkin.KposMon
            Case 3
                K = 3 : PosDec(K) = Prtkin.KposDec : PosMon(K) = Prtkin.KposMon
            Case 8
                K = 4
            Case 9, 10, 11
                K = Prtkin.Kapod
        End Select

        Dim KA As Integer = 0, EA As Integer = 0
        ' Kapod 8 goes to the Else branch, which replaces bucket 4 outright instead of adding to
        ' it.
        If Prtkin.Kapod <> 8 Then
            If K = 9 Then ApenDats = Prtkin.Iapenerg & Prtkin.Ienerg
            If K = 0 Or K = 9 Then Days(K, Thesh) = Days(K, Thesh) + Prtkin.Kdays
            ' KA collects the record's gross amount from the fixed fields, the Ksposo items, Kaxia
            ' 0 to 11 and the marked KepidAxia entries. It is also the denominator for the
            ' proportional contribution shares below.
            KA = KA + Prtkin.Kmisthos + Prtkin.KprosDoro + Prtkin.Kprim + Prtkin.Kisol
            For J As Byte = 0 To 28
                ' A Ksposo pair is added only when the matching Kstype character, read from
                ' position J+2, is not the Greek capital Alpha.
                If Mid(Prtkin.Kstype, J + 2, 1) <> "Α" Then KA = KA + Prtkin.Ksposo(J, 0) + Prtkin.Ksposo(J, 1)
                If J <= 11 Then KA = KA + Prtkin.Kaxia(J)
                ' And binds tighter than Or, so EA takes Kaxia 1 to 4 and 8 to 11. These indices
                ' are also inside J<=11, so EA is always part of KA.
                If J >= 1 And J <= 4 Or J >= 8 And J <= 11 Then EA = EA + Prtkin.Kaxia(J)
                If J <= 4 Then
                    If Prtkin.KepAsf(J) = 1 Then 'Κλίμακα τρίτου κόσμου
                        KA = KA + Prtkin.KepidAxia(J)
                    End If
                End If
            Next J
            If K = 0 Or K = 9 Then Tdays = Tdays + Prtkin.Kdays
            Tapod = Tapod + KA + Prtkin.Kaxia3 + Prtkin.Kepidoma

            ' Program code "0001" adds nothing to Teisf. Every other code adds both columns of
            ' KergazAx and KergodAx at row I.
            If Prtkin.ProgCode <> "0001" Then Teisf = Teisf + Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1) + Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)
            If K = 0 And Prtkin.Kapod = 0 Then
                ' Days(8) equals Kdays × S×100 / (Khmeres + S×100), where S is the sum of KdtAsth
                ' 0 to 5. For example, Kdays=25, S=5 and Khmeres=2000 give 25×500/2500 = 5 days.
                Days(8, Thesh) = RoundNum(Prtkin.Kdays * ((Prtkin.KdtAsth(0) + Prtkin.KdtAsth(1) + Prtkin.KdtAsth(2) + Prtkin.KdtAsth(3) + Prtkin.KdtAsth(4) + Prtkin.KdtAsth(5)) / 10) / ((Prtkin.Khmeres + (Prtkin.KdtAsth(0) + Prtkin.KdtAsth(1) + Prtkin.KdtAsth(2) + Prtkin.KdtAsth(3) + Prtkin.KdtAsth(4) + Prtkin.KdtAsth(5)) * 100) / 1000), 0)
                ' Moves those days out of bucket 0's count, and the count never goes below zero.
                If Days(0, Thesh) < Days(8, Thesh) Then
                    Days(0, Thesh) = 0
                Else
                    Days(0, Thesh) = Days(0, Thesh) - Days(8, Thesh)
                End If
                Apods(8, Thesh) = Apods(8, Thesh) + Prtkin.Kaxia3 + Prtkin.Kepidoma
                Eisf(8, 0, Thesh) = Eisf(8, 0, Thesh) + Prtkin.KergazAx(I, 1)
                Eisf(8, 1, Thesh) = Eisf(8, 1, Thesh) + Prtkin.KergodAx(I, 1)
                'ΒΡΙΣΚΩ ΕΥΕΡΓΕΤΗΜΕΝΑ ΑΣΘΕΝΕΙΑ 
                For J As Byte = 0 To 10 Step 2
                    ' Takes the first pair of KasthDt entries, from (0,1) through (10,11), that is
                    ' not blank. AsthDats is left unchanged if every pair is blank.
                    If Trim(Prtkin.KasthDt(J) & Prtkin.KasthDt(J + 1)) <> "" Then
                        AsthDats = Prtkin.KasthDt(J) & Prtkin.KasthDt(J + 1)
                        Exit For
                    End If
                Next J
            End If

            ' Snapshots the totals of buckets 5 to 7 before this record, so that only this
            ' record's additions to them are taken off bucket 0 below.
            Dim PrevA As Integer = Apods(5, Thesh) + Apods(6, Thesh) + Apods(7, Thesh), PrevG As Integer = Eisf(5, 0, Thesh) + Eisf(6, 0, Thesh) + Eisf(7, 0, Thesh), PrevD As Integer = Eisf(5, 1, Thesh) + Eisf(6, 1, Thesh) + Eisf(7, 1, Thesh)
            If Prtkin.Kprim <> 0 Then
                Apods(5, Thesh) = Apods(5, Thesh) + Prtkin.Kprim
                ' The contribution share follows the amount share. With KA=1000, Kprim=200 and
                ' KergazAx(I,0)=150, bucket 5 gets 150×0.2 = 30.
                Eisf(5, 0, Thesh) = Eisf(5, 0, Thesh) + RoundNum(Prtkin.KergazAx(I, 0) * (Prtkin.Kprim / KA), 0)
                Eisf(5, 1, Thesh) = Eisf(5, 1, Thesh) + RoundNum(Prtkin.KergodAx(I, 0) * (Prtkin.Kprim / KA), 0)
                ' Builds two month-year stamps. For example, KprMon = 3 and 4 with KprEt = 2021
                ' gives "0103202130042021", because months below 10 are zero-padded.
                PrimDats = "01" & IIf(Prtkin.KprMon(0) <= 9, "0" & CStr(Prtkin.KprMon(0)), CStr(Prtkin.KprMon(0))) & CStr(Prtkin.KprEt(0)) & "30" _
                       & IIf(Prtkin.KprMon(1) <= 9, "0" & CStr(Prtkin.KprMon(1)), CStr(Prtkin.KprMon(1))) & CStr(Prtkin.KprEt(1))
            End If
            If Prtkin.Kisol <> 0 Then
                Apods(6, Thesh) = Apods(6, Thesh) + Prtkin.Kisol
                ' Bucket 6 contributions come from the 18 YergazAx and YergodAx rows at column I,
                ' not from a share of KergazAx.
                For J As Byte = 0 To 17
                    Eisf(6, 0, Thesh) = Eisf(6, 0, Thesh) + Prtkin.YergazAx(J, I)
                    Eisf(6, 1, Thesh) = Eisf(6, 1, Thesh) + Prtkin.YergodAx(J, I)
                Next
            End If
            If EA <> 0 Then
                Apods(7, Thesh) = Apods(7, Thesh) + EA
                Eisf(7, 0, Thesh) = Eisf(7, 0, Thesh) + RoundNum(Prtkin.KergazAx(I, 0) * (EA / KA), 0)
                Eisf(7, 1, Thesh) = Eisf(7, 1, Thesh) + RoundNum(Prtkin.KergodAx(I, 0) * (EA / KA), 0)
            End If
            ' KA already includes the amounts booked to buckets 5, 6 and 7. For bucket 0 the
            ' amounts this record added to them are therefore subtracted so they are not counted
            ' twice. The two contribution lines below do the same.
            Apods(K, Thesh) = Apods(K, Thesh) + KA - IIf(K = 0, Apods(5, Thesh) + Apods(6, Thesh) + Apods(7, Thesh) - PrevA, 0)
            ' Continuing the example with EA=100, bucket 7 gets 15 and bucket 0 gets 150 − (30+15)
            ' = 105, while Apods(0) gets 1000 − 300 = 700. When K is not 0, buckets 5 to 7 still
            ' grow and bucket K also takes the full amounts.
            Eisf(K, 0, Thesh) = Eisf(K, 0, Thesh) + Prtkin.KergazAx(I, 0) - IIf(K = 0, Eisf(5, 0, Thesh) + Eisf(6, 0, Thesh) + Eisf(7, 0, Thesh) - PrevG, 0)
            Eisf(K, 1, Thesh) = Eisf(K, 1, Thesh) + Prtkin.KergodAx(I, 0) - IIf(K = 0, Eisf(5, 1, Thesh) + Eisf(6, 1, Thesh) + Eisf(7, 1, Thesh) - PrevD, 0)
        Else
            ' Bucket 4 holds only the latest Kapod-8 record, as amount minus the non-contributory
            ' part.
            Apods(K, Thesh) = Prtkin.Kanadrom - Prtkin.KanNoEisf
            Eisf(K, 0, Thesh) = Prtkin.KergazAx(I, 0)
            Eisf(K, 1, Thesh) = Prtkin.KergodAx(I, 0)
        End If
    End Sub

    ''' <summary>
    ''' For each Thesh slot 0 and 1, splits the contributions of buckets 0 to 3 into three parts and
    ''' subtracts the third part from Teisf. The Syn arrays keep only the split of the last bucket
    ''' processed.
    ''' </summary>
    Private Sub FixSums_PrtNewEDOEAP(ByRef Prtkin As Lbprog.Kinrec, ByRef Teisf As Integer, ByRef Eisf(,,) As Integer, ByRef Apods(,) As Integer, ByRef SynDays() As Byte, ByRef SynApod() As Integer, ByRef SynErgaz() As Integer, ByRef SynErgod() As Integer, ByRef SynEee() As Integer, ByRef SynMee() As Integer, ByRef SynPos() As Integer, ByRef EaPosMon As Integer, ByRef PosDec() As Long, ByRef PosMon() As Long)

        Dim Sd As Date, Ed As Date, Rs As New ADODB.Recordset
        Dim TDate(3) As Date, MonAldik As Byte

        ' The Syn arrays and TDate 0 to 2 are cleared once for the whole call, not per slot.
        For J As Byte = 0 To 2
            SynDays(J) = 0 : SynApod(J) = 0 : SynErgaz(J) = 0 : SynErgod(J) = 0
            TDate(J) = Date.FromOADate(0) : SynEee(J) = 0 : SynMee(J) = 0 : SynPos(J) = 0
        Next

        For J As Byte = 0 To 1
            If Apods(0, J) <> 0 Then
                ' Looks for a Dtype 1 period of this person that starts in the selected year and
                ' month. The month is zero-padded, so Etos 2021 with month 3 matches the prefix
                ' "202103".
                Rs.Open("Select Dapenerg,Denerg From ErgEnerg Where Ccode='" & Replace(Prtkin.Ccode, "'", "''") & "' And Ecode='" _
                        & Replace(Prtkin.Ecode, "'", "''") & "' And Left(Dapenerg,6)='" & Val(Etos.Text) & IIf(Val(Mon(0).Text) <= 9, "0" & CStr(Val(Mon(0).Text)), CStr(Val(Mon(0).Text))) _
                        & "' And Dtype=1", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If Rs.RecordCount > 0 Then
                    ' Dapenerg and Denerg are read as yyyymmdd and rebuilt as dd/mm/yyyy text,
                    ' which is then implicitly converted to Date.
                    TDate(0) = Mid(Rs.Fields(0).Value, 7, 2) & "/" & Mid(Rs.Fields(0).Value, 5, 2) & "/" & Mid(Rs.Fields(0).Value, 1, 4)
                    TDate(1) = Mid(Rs.Fields(1).Value, 7, 2) & "/" & Mid(Rs.Fields(1).Value, 5, 2) & "/" & Mid(Rs.Fields(1).Value, 1, 4)
                End If
                Rs.Close()
            End If

            If Apods(3, J) <> 0 Then
                Rs.Open("Select Dapenerg,Denerg From ErgEnerg Where Ccode='" & Replace(Prtkin.Ccode, "'", "''") & "' And Ecode='" _
                        & Replace(Prtkin.Ecode, "'", "''") & "' And Left(Dapenerg,6)<='" & Val(Etos.Text) & IIf(Val(Mon(0).Text) <= 9, "0" & CStr(Val(Mon(0).Text)), CStr(Val(Mon(0).Text))) _
                        & "' And Dtype=1 Order By Ccode,Ecode,Dapenerg", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If Rs.RecordCount > 0 Then
                    ' Sd is the earliest start and Ed is the latest end among all Dtype 1 periods
                    ' up to the selected month.
                    Rs.MoveFirst() : Sd = Mid(Rs.Fields(0).Value, 7, 2) & "/" & Mid(Rs.Fields(0).Value, 5, 2) & "/" & Mid(Rs.Fields(0).Value, 1, 4)
                    Rs.MoveLast() : Ed = Mid(Rs.Fields(1).Value, 7, 2) & "/" & Mid(Rs.Fields(1).Value, 5, 2) & "/" & Mid(Rs.Fields(1).Value, 1, 4)
                    Rs.MoveFirst()
                    Do
                        ' Only the month characters are compared, so the first row in that month
                        ' of any year sets TDate.
                        If Val(Mid(Rs.Fields(0).Value, 5, 2)) = Val(Mon(0).Text) Then
                            TDate(0) = Mid(Rs.Fields(0).Value, 7, 2) & "/" & Mid(Rs.Fields(0).Value, 5, 2) & "/" & Mid(Rs.Fields(0).Value, 1, 4)
                            TDate(1) = Mid(Rs.Fields(1).Value, 7, 2) & "/" & Mid(Rs.Fields(1).Value, 5, 2) & "/" & Mid(Rs.Fields(1).Value, 1, 4)
                            Exit Do
                        End If
                        Rs.MoveNext()
                    Loop Until Rs.EOF
                End If
                Rs.Close()

                'ΣΥΜΦΩΝΩ ΠΟΣΟΣΤΟ ΜΗΝΟΣ ΠΑΥΣΗΣ ΕΡΓΑΣΙΑΚΩΝ ΣΧΕΣΕΩΝ
                Rs.Open("Select Count(*) From Kins Where Ccode='" & Replace(Prtkin.Ccode, "'", "''") & "' And Ecode='" & Replace(Prtkin.Ecode, "'", "''") & "' And Ketos=" & Val(Etos.Text) _
                        & " And Kmonth<=" & Val(Mon(0).Text) & " And Kapod In (0,6)", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                ' MonAldik counts the Kapod 0 or 6 records of this person in the year, up to the
                ' selected month.
                If Not IsDBNull(Rs.Fields(0).Value) Then MonAldik = Rs.Fields(0).Value
                Rs.Close()

                ' Turns the inclusive span into 30-day months. For example, 1 to 30 January gives
                ' 30/30 = 1.0.
                Dim MovePerc As Single = (((Ed.ToOADate - Sd.ToOADate) + 1) / 30) 'ΔΙΑΣΤΗΜΑ ΜΕΤΑΚΙΝΗΣΗΣ
                If MonAldik < MovePerc Then MovePerc = MonAldik
                ' With MonAldik=4 and MovePerc=1, EaPosMon = 3/4 × 10000 = 7500. When MonAldik is
                ' 0, EaPosMon keeps the value passed in.
                If MonAldik > 0 Then EaPosMon = RoundNum(((MonAldik - MovePerc) / MonAldik) * 10000, 0)
            End If
            ' From 2021 on, the computed value is replaced by the complement of PosMon(3), which
            ' is the value last stored by SumOne_PrtNewEDOEAP for bucket 3.
            If Apods(3, J) <> 0 And Val(Etos.Text) >= 2021 Then
                EaPosMon = 10000 - PosMon(3)
            End If
            'ΑΜΑ Ο ΜΗΝΑΣ ΕΠΙΣΤΡΟΦΗΣ ΕΊΝΑΙ Ανακούφισης
            If Prtkin.Kmonth = 6 And TDate(0) < CDate("15/06/2020") Then TDate(0) = CDate("15/06/2020")

            ' Dates that do not fall in the selected month and year are reset to OA date 0.
            TDate(2) = Date.FromOADate(0) : TDate(3) = Date.FromOADate(0)
            If Trim(Prtkin.Iproslipsi(0)) <> "" Then
                TDate(2) = Mid(Prtkin.Iproslipsi(0), 7, 2) & "/" & Mid(Prtkin.Iproslipsi(0), 5, 2) & "/" & Mid(Prtkin.Iproslipsi(0), 1, 4)
                If Month(TDate(2)) <> Val(Mon(0).Text) Or Year(TDate(2)) <> Val(Etos.Text) Then TDate(2) = Date.FromOADate(0)
            End If

            If Trim(Prtkin.Iapoxorisi(0)) <> "" Then
                TDate(3) = Mid(Prtkin.Iapoxorisi(0), 7, 2) & "/" & Mid(Prtkin.Iapoxorisi(0), 5, 2) & "/" & Mid(Prtkin.Iapoxorisi(0), 1, 4)
                If Month(TDate(3)) <> Val(Mon(0).Text) Or Year(TDate(3)) <> Val(Etos.Text) Then TDate(3) = Date.FromOADate(0)
            End If

            If Apods(0, J) <> 0 Then
                ' Percentages are in hundredths of a percent, with 10000 equal to 100%. With
                ' Eisf=1000, KposMon=6000 and KposDec=5000, the parts are 400, then 600×0.5 = 300,
                ' then the remainder 300. Taking the third part as a remainder keeps the three
                ' parts summing exactly to Eisf.
                SynErgaz(0) = RoundNum(Eisf(0, 0, J) * ((10000 - Prtkin.KposMon) / 10000), 0)
                SynErgaz(1) = RoundNum((Eisf(0, 0, J) - SynErgaz(0)) * ((10000 - Prtkin.KposDec) / 10000), 0)
                SynErgaz(2) = Eisf(0, 0, J) - SynErgaz(0) - SynErgaz(1)

                SynErgod(0) = RoundNum(Eisf(0, 1, J) * ((10000 - Prtkin.KposMon) / 10000), 0)
                SynErgod(1) = RoundNum((Eisf(0, 1, J) - SynErgod(0)) * ((10000 - Prtkin.KposDec) / 10000), 0)
                SynErgod(2) = Eisf(0, 1, J) - SynErgod(0) - SynErgod(1)

                ' For June 2020, only 60% of the third Ergod part is taken off Teisf. In every
                ' other month, both third parts are taken off.
                If Prtkin.Kmonth = 6 And Prtkin.Ketos = 2020 Then
                    SynMee(2) = RoundNum(SynErgod(2) * 0.6, 0)
                Else
                    SynMee(2) = SynErgaz(2) + SynErgod(2)
                End If
                Teisf = Teisf - SynMee(2)
            End If

            If Apods(1, J) <> 0 Then
                ' Buckets 1 and 2 use the percentages stored per bucket, while bucket 0 uses the
                ' current record's own KposMon and KposDec.
                SynErgaz(0) = RoundNum(Eisf(1, 0, J) * ((10000 - PosMon(1)) / 10000), 0)
                SynErgaz(1) = RoundNum((Eisf(1, 0, J) - SynErgaz(0)) * ((10000 - PosDec(1)) / 10000), 0)
                SynErgaz(2) = Eisf(1, 0, J) - SynErgaz(0) - SynErgaz(1)

                SynErgod(0) = RoundNum(Eisf(1, 1, J) * ((10000 - PosMon(1)) / 10000), 0)
                SynErgod(1) = RoundNum((Eisf(1, 1, J) - SynErgod(0)) * ((10000 - PosDec(1)) / 10000), 0)
                SynErgod(2) = Eisf(1, 1, J) - SynErgod(0) - SynErgod(1)

                SynMee(2) = SynErgaz(2) + SynErgod(2)
                Teisf = Teisf - SynMee(2)
            End If

            If Apods(2, J) <> 0 Then
                SynErgaz(0) = RoundNum(Eisf(2, 0, J) * ((10000 - PosMon(2)) / 10000), 0)
                SynErgaz(1) = RoundNum((Eisf(2, 0, J) - SynErgaz(0)) * ((10000 - PosDec(2)) / 10000), 0)
                SynErgaz(2) = Eisf(2, 0, J) - SynErgaz(0) - SynErgaz(1)

                SynErgod(0) = RoundNum(Eisf(2, 1, J) * ((10000 - PosMon(2)) / 10000), 0)
                SynErgod(1) = RoundNum((Eisf(2, 1, J) - SynErgod(0)) * ((10000 - PosDec(2)) / 10000), 0)
                SynErgod(2) = Eisf(2, 1, J) - SynErgod(0) - SynErgod(1)

                SynMee(2) = SynErgaz(2) + SynErgod(2)
                Teisf = Teisf - SynMee(2)
            End If

            If Apods(3, J) <> 0 Then
                ' For bucket 3, EaPosMon is itself the first part's share, not its complement. The
                ' second part still uses the record's KposDec.
                SynErgaz(0) = RoundNum(Eisf(3, 0, J) * (EaPosMon / 10000), 0)
                SynErgaz(1) = RoundNum((Eisf(3, 0, J) - SynErgaz(0)) * ((10000 - Prtkin.KposDec) / 10000), 0)
                SynErgaz(2) = Eisf(3, 0, J) - SynErgaz(0) - SynErgaz(1)

                SynErgod(0) = RoundNum(Eisf(3, 1, J) * (EaPosMon / 10000), 0)
                SynErgod(1) = RoundNum((Eisf(3, 1, J) - SynErgod(0)) * ((10000 - Prtkin.KposDec) / 10000), 0)
                SynErgod(2) = Eisf(3, 1, J) - SynErgod(0) - SynErgod(1)

                SynMee(2) = SynErgaz(2) + SynErgod(2)
                Teisf = Teisf - SynMee(2)
            End If
        Next J
    End Sub

End Class
