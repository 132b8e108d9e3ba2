' Walks a result recordset one row at a time, loads each row's detail record through
' Lbprog.LoadKinKin, and adds its slot amounts into per-row totals (Esums) and per-code totals
' (Tsum), using the mode in Lbmodule.PopSelected. Rows whose Esums(1) is nonzero go to
' PrtOne_PrtIKA. Between rows, a change in field 4, field 0 or (when SumYpo is unchecked) field 5
' sends the group to PrtSums_PrtIKA, and any other row goes through ChgPage_PrtIKA. Ocomp, Oypo
' and Oapod carry the last printed row's keys across iterations and back to the caller.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports System.Data.SqlClient
Imports ADODB
Imports System.Windows.Forms
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6


Partial Public Class PrtTam
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fields are read right after MoveFirst with no EOF check, so RstRslt must hold at least one
    ''' row, and Tcod, Tnum and Tsum need at least 200 entries.
    ''' </summary>
    Private Sub GetKins_PrtIKA(ByRef Oypo As String, ByRef Ocomp As String, ByRef RstRslt As ADODB.Recordset, ByRef Oapod As Byte, ByRef Sums() As Integer, ByRef Esums() As Integer, ByRef Stam As String, ByRef Prtkin As Lbprog.Kinrec, ByRef Tcod() As String, ByRef Tpers() As String, ByRef Tnum() As Byte, ByRef Sdasth As Integer, ByRef Sdays As Integer, ByRef Tsum() As Integer, ByRef RowFnd() As Boolean, ByRef Opaket As String, ByRef LinNo As Short, ByRef OneFnd As Boolean, ByRef Prt As Lbprint, ByRef Snum As Integer, ByRef K As Byte, ByRef Month_Renamed As Byte, ByRef L As Byte, ByRef Aa As Integer)

        Dim BadMonth As Boolean
        Dim TekAsth As Boolean
        Dim Nums, Numd As Integer
        Dim I As Byte
        Dim J As Byte
        Dim Tnumpers As Byte

        ' Tnumpers restarts at 0 on each call, so codes first matched in this call are numbered 1,
        ' 2, ... in the order they first appear.
        Tnumpers = 0

        RstRslt.MoveFirst()

        While True

            ' Company data is reloaded only when field 0 differs from the last printed company
            ' held in Ocomp.
            If Not Ocomp = Trim(RstRslt.Fields(0).Value) Then
                Lbprog.LoadDtComp(RstRslt.Fields(0).Value, RstRslt.Fields(2).Value)
            End If

            ' Esums holds totals for one row and is cleared for each record; Tsum is not cleared
            ' here and keeps accumulating across rows.
            Esums(0) = 0 'gazapods
            Esums(1) = 0 'gazoafkin
            Esums(2) = 0 'mee
            Esums(3) = 0 'posot frontiston

            Stam = ""
            TamPos = 0

            ' TekAsth limits the Keee/Kmee deduction to once per record, even when several slots
            ' match.
            TekAsth = False

            Prtkin.Ccode = RstRslt.Fields(0).Value
            Prtkin.Ecode = RstRslt.Fields(1).Value
            Prtkin.Ketos = RstRslt.Fields(2).Value
            Prtkin.Kmonth = RstRslt.Fields(3).Value
            Prtkin.Kapod = RstRslt.Fields(4).Value

            Lbprog.LoadKinKin(Prtkin, False, True, True, False, False, False, False, False)

            ' A Dim with an initializer runs on every iteration, so the factor is reset to 1 (no
            ' reduction) for each record.
            Dim KposDec As Single = 1

            ' And binds tighter than Or, so the reduction applies when KposDec is nonzero and
            ' either Kapod is 0 or 6 between June 2020 and May 2022, or Kapod is 1 to 3. Example:
            ' KposDec 2000 and KposMon 5000 give 1 - 0.2*0.5 = 0.9; in June 2020 the extra 0.6
            ' factor makes it 0.94.
            If (Prtkin.KposDec <> 0) And ((Prtkin.Kapod = 0 Or Prtkin.Kapod = 6) And ((Prtkin.Ketos = 2020 And Prtkin.Kmonth >= 6 And Prtkin.Kmonth <= 12) Or (Prtkin.Ketos = 2021 And Prtkin.Kmonth <= 12) Or (Prtkin.Ketos = 2022 And Prtkin.Kmonth <= 5)) Or (Prtkin.Kapod >= 1 And Prtkin.Kapod <= 3)) Then
                KposDec = 1 - ((Prtkin.KposDec / 10000) * (Prtkin.KposMon / 10000) * IIf((Prtkin.Kmonth = 6 And Prtkin.Ketos = 2020), 0.6, 1))
            End If

            BadMonth = False
            ' In modes 1 and 2, BadMonth drops the rounded column 0 KergodAx amount. When no
            ' KposDec is set, the factor comes from SynMonthShare instead.
            If InSynPeriod(Prtkin.Ketos, Prtkin.Kmonth) And Not Prtkin.ProgCode = "0001" And RstRslt.Fields(10).Value = 1 And (Prtkin.IergMonth > 100 Or Not Prtkin.Kapod = 6) Then
                BadMonth = True
                If Prtkin.KposDec = 0 Then
                    KposDec = SynMonthShare(Prtkin.Ketos, Prtkin.Kmonth)
                End If
            End If

            ' Nums and Numd give the ratio that splits KposAxia in modes 1 and 3. With Nums 2500
            ' and Numd 500, mode 1 deducts 80% and mode 3 deducts 20%.
            If Prtkin.IeisfTekm = 0 Then
                Numd = ((Prtkin.KprAsth(0) + Prtkin.KprAsth(1) + Prtkin.KprAsth(2) + Prtkin.KprAsth(3) + Prtkin.KprAsth(4) + Prtkin.KprAsth(5)) * 100)
                Nums = Prtkin.Khmeres + Numd
            Else
                ' Each KdtAsth entry is divided by 10 and rounded on its own before summing, so
                ' this total can differ from rounding the sum.
                Numd = Lbmodule.RoundNum(Prtkin.KdtAsth(0) / 10, 0) + Lbmodule.RoundNum(Prtkin.KdtAsth(1) / 10, 0) + Lbmodule.RoundNum(Prtkin.KdtAsth(2) / 10, 0) + Lbmodule.RoundNum(Prtkin.KdtAsth(3) / 10, 0) + Lbmodule.RoundNum(Prtkin.KdtAsth(4) / 10, 0) + Lbmodule.RoundNum(Prtkin.KdtAsth(5) / 10, 0)
                Nums = Prtkin.Kdays
            End If

            For J = 0 To 11

                For I = 0 To 199

                    ' The scan does not stop at the first hit, so a code repeated in Tcod is
                    ' numbered and totalled once per matching entry; blank slot codes never match.
                    If Prtkin.KtamCod(J) = Trim(Tcod(I)) And Not Trim(Prtkin.KtamCod(J)) = "" Then

                        ' TamPos ends up holding the last slot index that matched.
                        TamPos = J

                        If Tnum(I) = 0 Then
                            Tnumpers = Tnumpers + 1
                            Tnum(I) = Tnumpers
                        End If

                        ' Stam joins the numbers of every matched code in slot order, for example
                        ' "13" for codes numbered 1 and 3.
                        Stam = Stam & CStr(Tnum(I))

                        Sdasth = ((Prtkin.KdtAsth(0) + Prtkin.KdtAsth(1) + Prtkin.KdtAsth(2) + Prtkin.KdtAsth(3) + Prtkin.KdtAsth(4) + Prtkin.KdtAsth(5)) * 100)
                        Sdays = Prtkin.Khmeres + Sdasth

                        ' Both statements after Then belong to the single-line If, so a zero
                        ' divisor becomes 1 with a zero numerator and the later divisions cannot
                        ' fail.
                        If Sdays = 0 Then Sdays = 1 : Sdasth = 0
                        If Nums = 0 Then Nums = 1 : Numd = 0

                        ' Mode 1 uses column 0 of the amount arrays, mode 3 uses column 1, and
                        ' mode 2 uses both. Packages "025" and "047" skip the KposDec scaling.
                        Select Case Lbmodule.PopSelected
                            Case 1
                                If Not Trim(Prtkin.Kpaket(J)) = "025" And Not Trim(Prtkin.Kpaket(J)) = "047" Then
                                    ' KergazAx is scaled by KposDec only when KatEisf is checked,
                                    ' while KergodAx is always scaled unless BadMonth is set.
                                    Esums(0) = Esums(0) + Lbmodule.RoundNum((Prtkin.KergazAx(J, 0) * IIf(KatEisf.CheckState = CheckState.Checked, KposDec, 1)), 0)

                                    Esums(1) = Esums(1) + Lbmodule.RoundNum((Prtkin.KergazAx(J, 0) * IIf(KatEisf.CheckState = CheckState.Checked, KposDec, 1)), 0) + IIf(BadMonth = False, Lbmodule.RoundNum(Prtkin.KergodAx(J, 0) * KposDec, 0), 0)

                                    Tsum(I) = Tsum(I) + Lbmodule.RoundNum((Prtkin.KergazAx(J, 0) * IIf(KatEisf.CheckState = CheckState.Checked, KposDec, 1)), 0) + IIf(BadMonth = False, Lbmodule.RoundNum(Prtkin.KergodAx(J, 0) * KposDec, 0), 0)
                                Else
                                    Esums(0) = Esums(0) + Prtkin.KergazAx(J, 0)
                                    Esums(1) = Esums(1) + Prtkin.KergazAx(J, 0) + Prtkin.KergodAx(J, 0)
                                    Tsum(I) = Tsum(I) + Prtkin.KergazAx(J, 0) + Prtkin.KergodAx(J, 0)
                                End If
                                ' Mode 1 deducts the Khmeres share of Keee. With Keee 1000,
                                ' Khmeres 2000 and Sdays 2500 it deducts 800, and mode 3 deducts
                                ' the Sdasth share of 200.
                                If EidTam.Text = "0001" And TekAsth = False Then
                                    Tsum(I) = Tsum(I) - Lbmodule.RoundNum(Prtkin.Keee * (Prtkin.Khmeres / Sdays), 0) - Prtkin.Kmee(0)
                                    Esums(2) = Esums(2) + Lbmodule.RoundNum(Prtkin.Keee * (Prtkin.Khmeres / Sdays), 0) + Prtkin.Kmee(0)
                                    TekAsth = True
                                End If
                                If EidTam.Text = "0001" Then
                                    Tsum(I) = Tsum(I) - Lbmodule.RoundNum((Prtkin.KposAxia(J, 0) + Prtkin.KposAxia(J, 1)) * ((Nums - Numd) / Nums), 0)
                                    Esums(3) = Esums(3) + Lbmodule.RoundNum((Prtkin.KposAxia(J, 0) + Prtkin.KposAxia(J, 1)) * ((Nums - Numd) / Nums), 0)
                                End If
                            Case 2
                                If Not Trim(Prtkin.Kpaket(J)) = "025" And Not Trim(Prtkin.Kpaket(J)) = "047" Then
                                    Esums(0) = Esums(0) + Lbmodule.RoundNum((Prtkin.KergazAx(J, 0) * IIf(KatEisf.CheckState = CheckState.Checked, KposDec, 1)), 0) + Prtkin.KergazAx(J, 1)
                                    Esums(1) = Esums(1) + Lbmodule.RoundNum((Prtkin.KergazAx(J, 0) * IIf(KatEisf.CheckState = CheckState.Checked, KposDec, 1)), 0) + Prtkin.KergazAx(J, 1) + IIf(BadMonth = False, Lbmodule.RoundNum(Prtkin.KergodAx(J, 0) * KposDec, 0), 0) + Prtkin.KergodAx(J, 1)
                                    Tsum(I) = Tsum(I) + Lbmodule.RoundNum((Prtkin.KergazAx(J, 0) * IIf(KatEisf.CheckState = CheckState.Checked, KposDec, 1)), 0) + Prtkin.KergazAx(J, 1) + IIf(BadMonth = False, Lbmodule.RoundNum(Prtkin.KergodAx(J, 0) * KposDec, 0), 0) + Prtkin.KergodAx(J, 1)
                                Else
                                    Esums(0) = Esums(0) + Prtkin.KergazAx(J, 0) + Prtkin.KergazAx(J, 1)
                                    Esums(1) = Esums(1) + Prtkin.KergazAx(J, 0) + Prtkin.KergazAx(J, 1) + Prtkin.KergodAx(J, 0) + Prtkin.KergodAx(J, 1)
                                    Tsum(I) = Tsum(I) + Prtkin.KergazAx(J, 0) + Prtkin.KergazAx(J, 1) + Prtkin.KergodAx(J, 0) + Prtkin.KergodAx(J, 1)
                                End If
                                If EidTam.Text = "0001" And TekAsth = False Then
                                    ' Mode 2 deducts Keee and both Kmee entries in full, with no
                                    ' day ratio.
                                    Tsum(I) = Tsum(I) - Prtkin.Keee - Prtkin.Kmee(0) - Prtkin.Kmee(1)
                                    Esums(2) = Esums(2) + Prtkin.Keee + Prtkin.Kmee(0) + Prtkin.Kmee(1)
                                    TekAsth = True
                                End If
                                If EidTam.Text = "0001" Then
                                    Tsum(I) = Tsum(I) - Prtkin.KposAxia(J, 0) - Prtkin.KposAxia(J, 1)
                                    Esums(3) = Esums(3) + Prtkin.KposAxia(J, 0) + Prtkin.KposAxia(J, 1)
                                End If
                            Case 3
                                Esums(0) = Esums(0) + Prtkin.KergazAx(J, 1)
                                Esums(1) = Esums(1) + Prtkin.KergazAx(J, 1) + Prtkin.KergodAx(J, 1)
                                Tsum(I) = Tsum(I) + (Prtkin.KergazAx(J, 1)) + (Prtkin.KergodAx(J, 1))
                                If EidTam.Text = "0001" And TekAsth = False Then
                                    Tsum(I) = Tsum(I) - (Lbmodule.RoundNum(Prtkin.Keee * (Sdasth / Sdays), 0)) - Prtkin.Kmee(1)
                                    Esums(2) = Esums(2) + Lbmodule.RoundNum(Prtkin.Keee * (Sdasth / Sdays), 0) + Prtkin.Kmee(1)
                                    TekAsth = True
                                End If
                                If EidTam.Text = "0001" Then
                                    Tsum(I) = Tsum(I) - Lbmodule.RoundNum((Prtkin.KposAxia(J, 0) + Prtkin.KposAxia(J, 1)) * (Numd / Nums), 0)
                                    Esums(3) = Esums(3) + Lbmodule.RoundNum((Prtkin.KposAxia(J, 0) + Prtkin.KposAxia(J, 1)) * (Numd / Nums), 0)
                                End If
                        End Select

                    End If

                Next

            Next

            ' With Option Strict Off, any nonzero total, negative included, converts to True, so
            ' only rows with a zero Esums(1) are left unprinted.
            If Esums(1) Then
                ' The keys are recorded only for printed rows, so the group test below compares
                ' against the last printed row.
                Ocomp = Trim(RstRslt.Fields(0).Value)
                Oypo = Trim(RstRslt.Fields(5).Value)
                Oapod = CByte(RstRslt.Fields(4).Value)
                PrtOne_PrtIKA(RowFnd, RstRslt, Opaket, LinNo, Sums, Esums, Stam, Prtkin, Sdasth, Sdays, OneFnd, Prt, Snum, K, Month_Renamed, Oapod, L, Aa)
            End If

            RstRslt.MoveNext()

            If Not RstRslt.EOF Then
                ' A group closes when field 4, field 0 or, with SumYpo unchecked, field 5 differs
                ' from the last printed row, but only while Sums(5) is nonzero.
                If ((Oapod <> RstRslt.Fields(4).Value) Or ((Not Oypo = Trim(RstRslt.Fields(5).Value)) And SumYpo.CheckState = CheckState.Unchecked) Or (Not Ocomp = Trim(RstRslt.Fields(0).Value))) And Not Sums(5) = 0 Then
                    PrtSums_PrtIKA(RstRslt, LinNo, Sums, Tcod, Tpers, Tnum, Tsum, Snum, Prt, K, Month_Renamed, Oapod, L)
                    Ocomp = Trim(RstRslt.Fields(0).Value)
                    Oypo = Trim(RstRslt.Fields(5).Value)
                    Oapod = CByte(RstRslt.Fields(4).Value)
                    ' Both RowFnd flags are cleared at each group break.
                    RowFnd(0) = False
                    RowFnd(1) = False
                Else
                    ChgPage_PrtIKA(LinNo, Prt, RstRslt, Month_Renamed, Oapod, L)
                End If
            End If

            If RstRslt.EOF Then
                Exit While
            End If

        End While

        ' The loop exits at EOF, so moving back to the last row hands the final PrtSums_PrtIKA
        ' call a recordset positioned on a valid row.
        RstRslt.MoveLast()

        ' The last group is closed here because the check inside the loop only runs when another
        ' row follows.
        If Not Sums(5) = 0 Then PrtSums_PrtIKA(RstRslt, LinNo, Sums, Tcod, Tpers, Tnum, Tsum, Snum, Prt, K, Month_Renamed, Oapod, L)

    End Sub

End Class
