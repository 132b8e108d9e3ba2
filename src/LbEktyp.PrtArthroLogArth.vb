' Adds one employee record's amounts into a LogArth summary, split across up to eight columns, and
' then outputs and clears that summary once a group of records ends. SumOne_LogArth runs per
' record. It chooses a column from Prtkin.Kapod, passes the record to SumOneKin, and then scales
' the fund amounts of each of 12 slots by Pos1 percent into DtamAxia rows. A code found in
' DtamLogs goes to its matching row, and a code not found goes to row 40. PrtArthro_LogArth
' finishes a group: it sums the columns, sends the non-zero ones to printing, file or EnhmEsoda,
' moves the recordset bookmarks and calls ZeroLogs.
Option Strict Off
Option Explicit On

Imports ADODB
Partial Module LbEktyp
    '--------------------------------

    '--------------------------------

    Private Sub SumOne_LogArth(ByRef Prtkin As Lbprog.Kinrec, ByRef Arth As LogArth, ByRef RstRslt1 As Recordset, ByRef Wlong() As Integer, ByRef Pos1 As Single, ByVal TotEt As Boolean, ByVal PrtProk As Boolean, ByVal OnePage As Boolean, ByRef Cst() As Integer, ByVal InperD As Boolean, ByVal TsynErg As Boolean)
        '--------------------------------
        Dim ANaGr, Bsum, MropEso As Boolean
        ' Column index for this record. TotEt forces 0. Otherwise Kapod 0 gives 0; 1, 2, 10 and 11
        ' give 1; and 3 to 8 give Kapod-1, so Kapod 5 lands in column 4.
        Dim TANotot As Byte
        '--------------------------------
        If TotEt Then
            TANotot = 0
        Else
            ' Kapod values outside the listed cases, such as 9 or 12, match no Case and leave
            ' TANotot at its initial 0.
            Select Case Prtkin.Kapod
                Case 0
                    TANotot = 0
                Case 1, 2, 10, 11
                    TANotot = 1
                Case 3 To 8
                    TANotot = Prtkin.Kapod - 1
            End Select
        End If
        '--------------------------------
        SumOneKin(Prtkin, Arth, TANotot, Pos1, Wlong, ANaGr, RstRslt1, PrtProk, OnePage, InperD)
        '--------------------------------
        For I = 0 To 4
            ' Each of the five Kexodo amounts is scaled by Pos1 as a percentage and rounded to a
            ' whole number, so Kexodo 300 with Pos1 50 adds 150.
            Arth.DexodoAxia(I) = Arth.DexodoAxia(I) + RoundNum(Prtkin.Kexodo(I) * (Pos1 / 100), 0)
        Next
        '---------------
        MropEso = False
        ' The slot loop is skipped only when IypalOrom is 4 and Ketos is before 2017.
        If Not (Prtkin.IypalOrom = 4) Or Prtkin.Ketos >= 2017 Then
            For I = 0 To 11
                Bsum = False
                '-----------Μήπως κρατήσεις του επ' ονόματι Ταμείου 
                If Trim(Prtkin.KtamCod(I)) <> "" Then
                    ' TsynErg is recomputed for every slot, replacing the value passed in. The two
                    ' fields are counted from the end of the recordset, so they depend on its
                    ' total field count.
                    TsynErg = TamSynErg(Prtkin.KtamCod(I), Prtkin.Ktameio(I), CType(RstRslt1.Fields(RstRslt1.Fields.Count - 17).Value, String), CType(RstRslt1.Fields(RstRslt1.Fields.Count - 16).Value, String))
                    ' There is no Exit For, so if the same code appears in several DtamLogs rows,
                    ' the slot's amounts are added to each of them.
                    For J = 0 To 39
                        If Prtkin.KtamCod(I) = Arth.DtamLogs(J, 1) Then
                            Bsum = True
                            ' Cst is passed to GetTamConst before elements 0 and 1 are read below.
                            GetTamConst(Prtkin, Cst)
                            ' For June 2020 or KposDec 0, the reduction factor applies only to
                            ' KergodAx(I,0), and Cst plays no part. The factor is 0 when InperD is
                            ' set, otherwise PosEisf when TsynErg is true, else 1.
                            If (Prtkin.Ketos = 2020 And Prtkin.Kmonth = 6) Or Prtkin.KposDec = 0 Then
                                ' With OnePage every record goes to column 0; otherwise it goes to
                                ' the TANotot column.
                                Arth.DtamAxia(J, CType(IIf(OnePage, 0, TANotot), Integer)) = Arth.DtamAxia(J, CType(IIf(OnePage, 0, TANotot), Integer)) + RoundNum(( _
                                (Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1) + Prtkin.KergodAx(I, 0) * IIf(InperD = False, IIf(TsynErg, PosEisf, 1), 0) + Prtkin.KergodAx(I, 1)) * (Pos1 / 100)), 0)
                                ' MropEso limits the Keee/Kmee subtraction to once per call across
                                ' all 12 slots, whichever branch or row performs it.
                                If Prtkin.Ktameio(I) = "0001" And MropEso = False Then
                                    Arth.DtamAxia(J, CType(IIf(OnePage, 0, TANotot), Integer)) = Arth.DtamAxia(J, CType(IIf(OnePage, 0, TANotot), Integer)) - RoundNum((Prtkin.Keee + (Prtkin.Kmee(0) + IIf(InperD = False, Prtkin.Kmee(1), 0)) * IIf(TsynErg, PosEisf, 1)) * (Pos1 / 100), 0)
                                    MropEso = True
                                End If
                            Else
                                If Trim(Prtkin.Kpaket(I)) <> "025" And Trim(Prtkin.Kpaket(I)) <> "047" Then
                                    ' EisfNoPlhr collects the employee part removed by the factor:
                                    ' KergazAx 200, factor 0.5 and Pos1 50 add 200*0.5*0.5 = 50.
                                    Arth.EisfNoPlhr(CType(IIf(OnePage, 0, TANotot), Integer)) = Arth.EisfNoPlhr(CType(IIf(OnePage, 0, TANotot), Integer)) + RoundNum(Prtkin.KergazAx(I, 0) * (1 - IIf(TsynErg, PosEisf, 1)) * (Pos1 / 100), 0)
                                    ' Only the amount above Cst(0) is reduced by the factor, and
                                    ' Cst(0) is added back in full. With KergazAx 200, Cst(0) 50,
                                    ' factor 0.5 and Pos1 50, this gives (150*0.5)*0.5 + 50*0.5 =
                                    ' 62.5 before rounding.
                                    Arth.DtamAxia(J, CType(IIf(OnePage, 0, TANotot), Integer)) = Arth.DtamAxia(J, CType(IIf(OnePage, 0, TANotot), Integer)) + RoundNum(((Prtkin.KergazAx(I, 0) - Cst(0)) * IIf(TsynErg, PosEisf, 1) + Prtkin.KergazAx(I, 1)) * (Pos1 / 100) + (Cst(0) * (Pos1 / 100)), 0)
                                    ' InperD zeroes only the part of KergodAx(I,0) above Cst(1);
                                    ' Cst(1) and KergodAx(I,1) are still added.
                                    Arth.DtamAxia(J, CType(IIf(OnePage, 0, TANotot), Integer)) = Arth.DtamAxia(J, CType(IIf(OnePage, 0, TANotot), Integer)) + RoundNum(((Prtkin.KergodAx(I, 0) - Cst(1)) * IIf(InperD = False, IIf(TsynErg, PosEisf, 1), 0) + Prtkin.KergodAx(I, 1)) * (Pos1 / 100) + (Cst(1) * (Pos1 / 100)), 0)
                                Else
                                    ' Kpaket 025 and 047 take both halves unreduced, and nothing
                                    ' goes to EisfNoPlhr.
                                    Arth.DtamAxia(J, CType(IIf(OnePage, 0, TANotot), Integer)) = Arth.DtamAxia(J, CType(IIf(OnePage, 0, TANotot), Integer)) + RoundNum((Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) * (Pos1 / 100), 0)
                                    Arth.DtamAxia(J, CType(IIf(OnePage, 0, TANotot), Integer)) = Arth.DtamAxia(J, CType(IIf(OnePage, 0, TANotot), Integer)) + RoundNum((Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)) * (Pos1 / 100), 0)
                                End If
                            End If
                            If Prtkin.Ktameio(I) = "0001" Then
                                ' KposAxia is subtracted for every 0001 slot, not just once.
                                Arth.DtamAxia(J, CType(IIf(OnePage, 0, TANotot), Integer)) = Arth.DtamAxia(J, CType(IIf(OnePage, 0, TANotot), Integer)) - RoundNum((Prtkin.KposAxia(I, 0) + Prtkin.KposAxia(I, 1)) * (Pos1 / 100), 0)
                            End If
                            If Prtkin.Ktameio(I) = "0001" And MropEso = False Then
                                ' This subtraction happens only when the branch above has not
                                ' already done it. Here Kmee(1) is always included and no factor
                                ' is applied.
                                Arth.DtamAxia(J, CType(IIf(OnePage, 0, TANotot), Integer)) = Arth.DtamAxia(J, CType(IIf(OnePage, 0, TANotot), Integer)) - RoundNum((Prtkin.Keee + Prtkin.Kmee(0) + Prtkin.Kmee(1)) * (Pos1 / 100), 0)
                                MropEso = True
                            End If
                        End If
                    Next
                    '-------------------------------
                    If Bsum = False Then
                        ' A code found in none of the 40 DtamLogs rows is summed by the same rules
                        ' into catch-all row 40.
                        GetTamConst(Prtkin, Cst)
                        If (Prtkin.Ketos = 2020 And Prtkin.Kmonth = 6) Or Prtkin.KposDec = 0 Then
                            Arth.DtamAxia(40, CType(IIf(OnePage, 0, TANotot), Integer)) = Arth.DtamAxia(40, CType(IIf(OnePage, 0, TANotot), Integer)) + RoundNum(( _
                            (Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1) + Prtkin.KergodAx(I, 0) * IIf(InperD = False, IIf(TsynErg, PosEisf, 1), 0) + Prtkin.KergodAx(I, 1)) * (Pos1 / 100)), 0)
                            If Prtkin.Ktameio(I) = "0001" And MropEso = False Then
                                Arth.DtamAxia(40, CType(IIf(OnePage, 0, TANotot), Integer)) = Arth.DtamAxia(40, CType(IIf(OnePage, 0, TANotot), Integer)) - RoundNum((Prtkin.Keee + (Prtkin.Kmee(0) + IIf(InperD = False, Prtkin.Kmee(1), 0)) * IIf(TsynErg, PosEisf, 1)) * (Pos1 / 100), 0)
                                MropEso = True
                            End If
                        Else
                            If Trim(Prtkin.Kpaket(I)) <> "025" And Trim(Prtkin.Kpaket(I)) <> "047" Then
                                Arth.EisfNoPlhr(CType(IIf(OnePage, 0, TANotot), Integer)) = Arth.EisfNoPlhr(CType(IIf(OnePage, 0, TANotot), Integer)) + RoundNum(Prtkin.KergazAx(I, 0) * (1 - IIf(TsynErg, PosEisf, 1)) * (Pos1 / 100), 0)
                                Arth.DtamAxia(40, CType(IIf(OnePage, 0, TANotot), Integer)) = Arth.DtamAxia(40, CType(IIf(OnePage, 0, TANotot), Integer)) + RoundNum(((Prtkin.KergazAx(I, 0) - Cst(0)) * IIf(TsynErg, PosEisf, 1) + Prtkin.KergazAx(I, 1)) * (Pos1 / 100) + (Cst(0) * (Pos1 / 100)), 0)
                                Arth.DtamAxia(40, CType(IIf(OnePage, 0, TANotot), Integer)) = Arth.DtamAxia(40, CType(IIf(OnePage, 0, TANotot), Integer)) + RoundNum(((Prtkin.KergodAx(I, 0) - Cst(1)) * IIf(InperD = False, IIf(TsynErg, PosEisf, 1), 0) + Prtkin.KergodAx(I, 1)) * (Pos1 / 100) + (Cst(1) * (Pos1 / 100)), 0)
                            Else
                                Arth.DtamAxia(40, CType(IIf(OnePage, 0, TANotot), Integer)) = Arth.DtamAxia(40, CType(IIf(OnePage, 0, TANotot), Integer)) + RoundNum((Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) * (Pos1 / 100), 0)
                                Arth.DtamAxia(40, CType(IIf(OnePage, 0, TANotot), Integer)) = Arth.DtamAxia(40, CType(IIf(OnePage, 0, TANotot), Integer)) + RoundNum((Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)) * (Pos1 / 100), 0)
                            End If
                        End If
                        If Prtkin.Ktameio(I) = "0001" Then
                            Arth.DtamAxia(40, CType(IIf(OnePage, 0, TANotot), Integer)) = Arth.DtamAxia(40, CType(IIf(OnePage, 0, TANotot), Integer)) - RoundNum((Prtkin.KposAxia(I, 0) + Prtkin.KposAxia(I, 1)) * (Pos1 / 100), 0)
                        End If
                        ' Only this catch-all path excludes Kpaket 135. Such a slot leaves MropEso
                        ' False, so a later 0001 slot can still subtract.
                        If Prtkin.Ktameio(I) = "0001" And Trim(Prtkin.Kpaket(I)) <> "135" And MropEso = False Then
                            Arth.DtamAxia(40, CType(IIf(OnePage, 0, TANotot), Integer)) = Arth.DtamAxia(40, CType(IIf(OnePage, 0, TANotot), Integer)) - RoundNum((Prtkin.Keee + Prtkin.Kmee(0) + Prtkin.Kmee(1)) * (Pos1 / 100), 0)
                            MropEso = True
                        End If
                    End If
                End If
            Next
        End If
    End Sub
    Private Sub PrtArthro_LogArth(ByRef Prt As Lbprint, ByRef Prtkin As Lbprog.Kinrec, ByVal Acomp As String, ByRef Arth As LogArth, ByRef RstRslt1 As Recordset, ByRef RstRslt2 As Recordset, ByRef RecNo() As Object, ByVal PerErg As Boolean, ByVal TotEt As Boolean, ByRef Olog As String, ByVal EnhmEso As Boolean, ByVal PrtCsv As Boolean, ByVal ToFile As Boolean, ByRef KostNo As Byte, ByVal PrtProk As Boolean, ByVal PerCost As Boolean, ByRef Werg() As Integer, ByRef Oypo As String, ByRef Oerg As String, ByRef Ocomp As String, ByRef Okost As String, ByRef Oepon As String, ByRef Oper As String, ByVal PerYpo As Boolean, ByVal OnePage As Boolean, ByRef Wlong() As Integer, ByVal Etos As Integer, ByVal Mon2 As Byte, ByVal Mon1 As Byte, ByRef Aa As Integer, ByRef FrstTm As Boolean, ByRef PrtTit As Boolean, ByVal PerKin As Boolean)
        '--------------------------------
        Arth.DtamLogs(40, 0) = StrDup(16, Chr(32))
        ' Row 40 of DtamLogs and row 10 of DepagLogs1 get fixed-width labels so the catch-all rows
        ' line up with the others when output.
        Arth.DtamLogs(40, 2) = "Ταμεία" & StrDup(28, Chr(32))
        Arth.DepagLogs1(10, 0) = StrDup(16, Chr(32))
        Arth.DepagLogs1(10, 2) = StrDup(13, Chr(32))
        '--------------------------------
        FixLogs(KostNo, Arth, Okost, Olog, PerYpo, PerCost)
        '--------------------------------
        If RstRslt1.EOF Then
            ' The recordset has already moved past the group. This steps back to its last record,
            ' or to the final record at EOF, so RecNo(1) marks the group's end.
            RstRslt1.MoveLast()
        Else
            RstRslt1.MovePrevious()
        End If
        RecNo(1) = RstRslt1.Bookmark
        '--------------------------------
        CalcArthSums(Arth, OnePage)
        '--------------------------------
        Wlong(0) = 0
        Wlong(1) = 0
        ' With OnePage only column 0 is handled; otherwise all eight columns that TANotot can
        ' select are handled.
        For I = 0 To CType(IIf(OnePage, 0, 7), Short)
            If OnePage = False Then
                ' Wlong(0) is reassigned for each column as the sum of all its amount rows
                ' (DepagAxia1 rows 0 to 10, DtamAxia rows 0 to 40). It acts as an all-zero test,
                ' not a running total.
                Wlong(0) = Arth.DhmAxia(I, 0) + Arth.DypaAxia(I, 0) + Arth.DempAxia(I, 0) + Arth.DtritAxia(I, 0)
                For J = 0 To 40
                    If J <= 10 Then
                        Wlong(0) = Wlong(0) + Arth.DepagAxia1(J, I)
                    End If
                    Wlong(0) = Wlong(0) + Arth.DtamAxia(J, I)
                Next
            End If
            '--------------------------------
            If Wlong(0) <> 0 Or OnePage Then
                ' The outputs are independent. Printing happens only when neither file output nor
                ' EnhmEso is requested, while file or CSV writing and EnhmEsoda can both run for
                ' the same column.
                If Not ToFile And Not EnhmEso Then
                    PrtOne_LogArth(Prt, Prtkin, Arth, RstRslt1, RstRslt2, RecNo, TotEt, PerErg, PerYpo, PerCost, OnePage, Wlong, Werg, Etos, Mon1, Mon2, Oerg, Ocomp, Okost, Oepon, Oper, KostNo, PrtProk, Oypo, FrstTm, PrtTit, PerKin)
                End If
                If ToFile Or PrtCsv Then
                    WrtOne_LogArth(RstRslt2, Arth, Oypo, Etos, Mon1, Mon2, PrtCsv, Aa)
                End If
                If EnhmEso Then
                    If PerYpo Then
                        EnhmEsoda(Acomp, Oypo, I, Arth, CType(Etos, Short), Mon1)
                    Else
                        EnhmEsoda(Acomp, "", I, Arth, CType(Etos, Short), Mon1)
                    End If
                End If
            End If
            '--------------------------------
        Next
        If OnePage Then
            ' This single closing line is written once, after all columns are printed in OnePage
            ' mode.
            Prt.PutLine(StrDup(83, Chr(32)) & "2#" & "   ", "")
        End If

        '--------------------------------
        If PerErg = False Then RstRslt1.MoveNext()
        If RstRslt1.EOF = False Then RecNo(0) = RstRslt1.Bookmark
        '--------------------------------
        ZeroLogs(Arth)
        '--------------------------------
    End Sub
End Module
