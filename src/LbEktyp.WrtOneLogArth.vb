' Builds accounting posting lines for one payroll kind from a LogArth of amounts and descriptions,
' and prepares that data and related per-record values from the database through the shared MisCon
' connection. LoadLogs_LogArth fills the LogArth description and code tables from one company's
' Logs and Logs1 rows. WrtOne_LogArth then pairs each nonzero amount with its description and
' prints a text or CSV line to file number 1, so the tables must be loaded and that file open
' first. CalcEa rescales a record's KposMon from its period count and recorded date span.
' GetTamConst looks up the two constants in force for a record's code at its year and month.
Partial Module LbEktyp

    Private Sub WrtOne_LogArth(ByRef RstRslt2 As ADODB.Recordset, ByRef Arth As LogArth, ByRef Oypo As String, ByVal Etos As Integer, _
                               ByVal Mon1 As Byte, ByVal Mon2 As Byte, ByVal PrtCsv As Boolean, ByRef Aa As Integer)
        ' Builds the last day of Mon2 as day/month/year with a two-digit month, e.g. Mon2 = 3
        ' gives ".../03/2020" for Etos 2020, so CDate below can turn it into a month name.
        DatKin = Lbmodule.GetMaxMonthDay(Etos, Mon2) & "/" & IIf(Mon2 <= 9, "0" & Mon2, CStr(Mon2)) & "/" & Etos
        Select Case I
            Case 0 : LektKin = "Τακτική Μισθοδοσία  " & Lbmodule.Mhnas(CDate(DatKin)) & Etos
            Case 1 : LektKin = "Δωρα                " & Lbmodule.Mhnas(CDate(DatKin)) & Etos
            Case 2 : LektKin = "Επίδομα Αδειας      " & Lbmodule.Mhnas(CDate(DatKin)) & Etos
            Case 3 : LektKin = "Αποζημίωση Αδειας   " & Lbmodule.Mhnas(CDate(DatKin)) & Etos
            Case 4 : LektKin = "Αποζημίωση Απόλυσης " & Lbmodule.Mhnas(CDate(DatKin)) & Etos
            Case 5 : LektKin = "Αδεια Ληφθείσα      " & Lbmodule.Mhnas(CDate(DatKin)) & Etos
            Case 6 : LektKin = "Μη Ληφθείσα Αδεια   " & Lbmodule.Mhnas(CDate(DatKin)) & Etos
            Case 7 : LektKin = "Αναδρομικά          " & Lbmodule.Mhnas(CDate(DatKin)) & Etos
        End Select
        ' A numeric amount used as a condition is True when nonzero. Column 0 takes its
        ' description from DypaLogs(I), the slot that matches the kind.
        If Arth.DypaAxia(I, 0) Then
            ' Text output goes through OneLin with Aa and Oypo; CSV output instead passes the last
            ' four characters of the caller's recordset's first field.
            If Not PrtCsv Then Lin(0) = OneLin(Aa, Arth.DypaAxia(I, 0), Arth.DypaLogs(I), Oypo, True) Else _
                Lin(0) = CsvLin(Arth.DypaAxia(I, 0), Arth.DypaLogs(I), Right(RstRslt2.Fields(0).Value, 4), True)
            PrintLine(1, Lin(0))
        End If
        ' Columns 1 to 9 use descriptions 11 to 19 (J + 10), and the last flag is True only for J
        ' 1 to 4; e.g. J = 5 uses DypaLogs(15) with False.
        For J = 1 To 9
            If Arth.DypaAxia(I, J) Then
                If Not PrtCsv Then Lin(0) = OneLin(Aa, Arth.DypaAxia(I, J), Arth.DypaLogs(J + 10), Oypo, (J <= 4)) Else _
                    Lin(0) = CsvLin(Arth.DypaAxia(I, J), Arth.DypaLogs(J + 10), Right(RstRslt2.Fields(0).Value, 4), (J <= 4))
                PrintLine(1, Lin(0))
            End If
        Next
        ' Column 10 maps to description 10 and column 12 to description 21; column 11 is never
        ' printed here.
        If Arth.DypaAxia(I, 10) Then
            If Not PrtCsv Then Lin(0) = OneLin(Aa, Arth.DypaAxia(I, 10), Arth.DypaLogs(10), Oypo, True) Else _
                Lin(0) = CsvLin(Arth.DypaAxia(I, 10), Arth.DypaLogs(10), Right(RstRslt2.Fields(0).Value, 4), True)
            PrintLine(1, Lin(0))
        End If
        If Arth.DypaAxia(I, 12) Then
            If Not PrtCsv Then Lin(0) = OneLin(Aa, Arth.DypaAxia(I, 12), Arth.DypaLogs(21), Oypo, False) Else _
                Lin(0) = CsvLin(Arth.DypaAxia(I, 12), Arth.DypaLogs(21), Right(RstRslt2.Fields(0).Value, 4), False)
            PrintLine(1, Lin(0))
        End If
        ' Rows 8 and 9 of the first dimension are printed only when writing kind 0, whatever their
        ' column.
        If I = 0 Then
            If Arth.DypaAxia(8, 0) Then
                If Not PrtCsv Then Lin(0) = OneLin(Aa, Arth.DypaAxia(8, 0), Arth.DypaLogs(8), Oypo, True) Else _
                    Lin(0) = CsvLin(Arth.DypaAxia(8, 0), Arth.DypaLogs(8), Right(RstRslt2.Fields(0).Value, 4), True)
                PrintLine(1, Lin(0))
            End If
            If Arth.DypaAxia(9, 0) Then
                If Not PrtCsv Then Lin(0) = OneLin(Aa, Arth.DypaAxia(9, 0), Arth.DypaLogs(9), Oypo, True) Else _
                    Lin(0) = CsvLin(Arth.DypaAxia(9, 0), Arth.DypaLogs(9), Right(RstRslt2.Fields(0).Value, 4), True)
                PrintLine(1, Lin(0))
            End If
        End If
        ' The Dhm block repeats the Dypa layout exactly: same columns, same description offsets,
        ' same flags.
        If Arth.DhmAxia(I, 0) Then
            If Not PrtCsv Then Lin(0) = OneLin(Aa, Arth.DhmAxia(I, 0), Arth.DhmLogs(I), Oypo, True) Else _
                Lin(0) = CsvLin(Arth.DhmAxia(I, 0), Arth.DhmLogs(I), Right(RstRslt2.Fields(0).Value, 4), True)
            PrintLine(1, Lin(0))
        End If
        For J = 1 To 9
            If Arth.DhmAxia(I, J) Then
                If Not PrtCsv Then Lin(0) = OneLin(Aa, Arth.DhmAxia(I, J), Arth.DhmLogs(J + 10), Oypo, (J <= 4)) Else _
                    Lin(0) = CsvLin(Arth.DhmAxia(I, J), Arth.DhmLogs(J + 10), Right(RstRslt2.Fields(0).Value, 4), (J <= 4))
                PrintLine(1, Lin(0))
            End If
        Next
        If Arth.DhmAxia(I, 10) Then
            If Not PrtCsv Then Lin(0) = OneLin(Aa, Arth.DhmAxia(I, 10), Arth.DhmLogs(10), Oypo, True) Else _
                Lin(0) = CsvLin(Arth.DhmAxia(I, 10), Arth.DhmLogs(10), Right(RstRslt2.Fields(0).Value, 4), True)
            PrintLine(1, Lin(0))
        End If
        If Arth.DhmAxia(I, 12) Then
            If Not PrtCsv Then Lin(0) = OneLin(Aa, Arth.DhmAxia(I, 12), Arth.DhmLogs(21), Oypo, False) Else _
                Lin(0) = CsvLin(Arth.DhmAxia(I, 12), Arth.DhmLogs(21), Right(RstRslt2.Fields(0).Value, 4), False)
            PrintLine(1, Lin(0))
        End If
        If I = 0 Then
            If Arth.DhmAxia(8, 0) Then
                If Not PrtCsv Then Lin(0) = OneLin(Aa, Arth.DhmAxia(8, 0), Arth.DhmLogs(8), Oypo, True) Else _
                    Lin(0) = CsvLin(Arth.DhmAxia(8, 0), Arth.DhmLogs(8), Right(RstRslt2.Fields(0).Value, 4), True)
                PrintLine(1, Lin(0))
            End If
            If Arth.DhmAxia(9, 0) Then
                If Not PrtCsv Then Lin(0) = OneLin(Aa, Arth.DhmAxia(9, 0), Arth.DhmLogs(9), Oypo, True) Else _
                    Lin(0) = CsvLin(Arth.DhmAxia(9, 0), Arth.DhmLogs(9), Right(RstRslt2.Fields(0).Value, 4), True)
                PrintLine(1, Lin(0))
            End If
            ' The five Dexodo amounts are not split by kind and appear only with kind 0.
            For J = 0 To 4
                If Arth.DexodoAxia(J) Then
                    If Not PrtCsv Then Lin(0) = OneLin(Aa, Arth.DexodoAxia(J), Arth.DexodoLogs(J), Oypo, False) Else _
                        Lin(0) = CsvLin(Arth.DexodoAxia(J), Arth.DexodoLogs(J), Right(RstRslt2.Fields(0).Value, 4), False)
                    PrintLine(1, Lin(0))
                End If
            Next
        End If
        ' DepagAxia1 is indexed (item, kind), the reverse of the tables above; column 0 of
        ' DepagLogs1 holds the 16-character description.
        For J = 0 To 10
            If Arth.DepagAxia1(J, I) Then
                If Not PrtCsv Then Lin(0) = OneLin(Aa, Arth.DepagAxia1(J, I), Arth.DepagLogs1(J, 0), Oypo, True) Else _
                    Lin(0) = CsvLin(Arth.DepagAxia1(J, I), Arth.DepagLogs1(J, 0), Right(RstRslt2.Fields(0).Value, 4), True)
                PrintLine(1, Lin(0))
            End If
        Next
        If I = 0 Then
            ' DepagAxia2 has no kind dimension, so it prints only for kind 0; the flag is True for
            ' items 0 to 3.
            For J = 0 To 8
                If Arth.DepagAxia2(J) Then
                    If Not PrtCsv Then Lin(0) = OneLin(Aa, Arth.DepagAxia2(J), Arth.DepagLogs2(J), Oypo, (J <= 3)) Else _
                        Lin(0) = CsvLin(Arth.DepagAxia2(J), Arth.DepagLogs2(J), Right(RstRslt2.Fields(0).Value, 4), (J <= 3))
                    PrintLine(1, Lin(0))
                End If
            Next
        End If
        For J = 0 To 9
            ' Items 0 to 6 print for every kind, items 7 to 9 only for kind 0; e.g. I = 2, J = 8
            ' is skipped even if nonzero.
            If ((J <= 6) Or (J >= 7 And I = 0)) And Arth.DempAxia(I, J) <> 0 Then
                If Not PrtCsv Then Lin(0) = OneLin(Aa, Arth.DempAxia(I, J), Arth.DempLogs(J), Oypo, (J <= 4)) Else _
                    Lin(0) = CsvLin(Arth.DempAxia(I, J), Arth.DempLogs(J), Right(RstRslt2.Fields(0).Value, 4), (J <= 4))
                PrintLine(1, Lin(0))
            End If
        Next
        For J = 0 To 9
            If ((J <= 6) Or (J >= 7 And I = 0)) And Arth.DtritAxia(I, J) <> 0 Then
                If Not PrtCsv Then Lin(0) = OneLin(Aa, Arth.DtritAxia(I, J), Arth.DtritLogs(J), Oypo, (J <= 4)) Else _
                    Lin(0) = CsvLin(Arth.DtritAxia(I, J), Arth.DtritLogs(J), Right(RstRslt2.Fields(0).Value, 4), (J <= 4))
                PrintLine(1, Lin(0))
            End If
        Next
        ' DtamAxia is indexed (item, kind); the False flag is passed for every item.
        For J = 0 To 40
            If Arth.DtamAxia(J, I) Then
                If Not PrtCsv Then Lin(0) = OneLin(Aa, Arth.DtamAxia(J, I), Arth.DtamLogs(J, 0), Oypo, False) Else _
                    Lin(0) = CsvLin(Arth.DtamAxia(J, I), Arth.DtamLogs(J, 0), Right(RstRslt2.Fields(0).Value, 4), False)
                PrintLine(1, Lin(0))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Replaces KposMon with the share of the counted periods covered by recorded date spans,
    ''' scaled so 10000 means all of them. It applies only when the condition below holds and both
    ''' queries find data.
    ''' </summary>
    Private Sub CalcEa(ByRef Prtkin As Lbprog.Kinrec, ByVal Etos As Integer)
        Dim Rstapof As New ADODB.Recordset, RstDK, RstDT As Date, Ea As Byte, Rems As Single
        ' Limited to Kapod 3 in 2020 with nonzero KposMon and KposDec; any other record is left
        ' untouched.
        If Prtkin.Kapod = 3 And Prtkin.Ketos = 2020 And Prtkin.KposMon <> 0 And Prtkin.KposDec <> 0 Then
            ' Picks Dtype 1 spans whose start month (first six characters, yyyymm) is no later
            ' than Etos and the record's month, ordered by start date.
            Rstapof.Open("Select Dapenerg,Denerg From ErgEnerg Where Ccode='" & Replace(Prtkin.Ccode, "'", "''") & "' And Ecode='" & Replace(Prtkin.Ecode, "'", "''") & "' And Left(Dapenerg,6)<='" & CStr(Etos) & _
                         IIf(Prtkin.Kmonth <= 9, "0" & Prtkin.Kmonth, CStr(Prtkin.Kmonth)) & "' And Dtype=1 Order By Ccode,Ecode,Dapenerg", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If Rstapof.RecordCount > 0 Then
                Rstapof.MoveFirst()
                ' Stored dates are yyyymmdd text; they are rebuilt as day/month/year. Start comes
                ' from the first row and end from the last row.
                RstDK = CDate(Mid(Rstapof.Fields(0).Value, 7, 2) & "/" & Mid(Rstapof.Fields(0).Value, 5, 2) & "/" & Mid(Rstapof.Fields(0).Value, 1, 4))
                Rstapof.MoveLast()
                RstDT = CDate(Mid(Rstapof.Fields(1).Value, 7, 2) & "/" & Mid(Rstapof.Fields(1).Value, 5, 2) & "/" & Mid(Rstapof.Fields(1).Value, 1, 4))
            End If
            Rstapof.Close()
            ' Ea counts the record's months of Kapod 0 or 6 up to and including its month in the
            ' same year.
            Rstapof.Open("Select Count(*) From Kins Where Ccode='" & Replace(Prtkin.Ccode, "'", "''") & "' And Ecode='" & Replace(Prtkin.Ecode, "'", "''") & "' And Ketos=" & Prtkin.Ketos & _
                         " And Kmonth<=" & Prtkin.Kmonth & " And Kapod In (0,6)", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If Not IsDBNull(Rstapof.Fields(0).Value) Then Ea = Rstapof.Fields(0).Value
            Rstapof.Close()
            ' With no periods or no such months KposMon keeps its value.
            If Ea = 0 Or RstDK = Nothing Then Exit Sub
            ' Span in days over 30 approximates months, capped at Ea. E.g. 1 March to 29 April
            ' gives 60 / 30 = 2; with Ea = 6, RoundNum(4 / 6 * 10000) = 6667, so KposMon becomes
            ' 3333.
            Rems = (RstDT.ToOADate - RstDK.ToOADate + 1) / 30
            If Ea < Rems Then Rems = Ea
            Prtkin.KposMon = RoundNum((Ea - Rems) / Ea * 10000, 0)
            Prtkin.KposMon = 10000 - Prtkin.KposMon
        End If
    End Sub

    ''' <summary>
    ''' Always sets Cst(0) and Cst(1), to zero unless a matching constant row is found. The caller's
    ''' array needs at least two elements.
    ''' </summary>
    Private Sub GetTamConst(ByRef Prtkin As Lbprog.Kinrec, ByRef Cst() As Integer)
        Dim RstCst As New ADODB.Recordset
        Cst(0) = 0 : Cst(1) = 0
        ' Looked up only for EergTyp 1 to 3 and Kapod 0 or 6.
        If Prtkin.EergTyp >= 1 And Prtkin.EergTyp <= 3 And (Prtkin.Kapod = 0 Or Prtkin.Kapod = 6) Then
            ' The code is the first four characters of KtamCod(0), trimmed; the inner join drops
            ' rows whose code is missing from Tam.
            RstCst.Open("Select Ietos,Imonth,Iconst1,Iconst2 From TamIst Inner Join Tam On TamIst.Icode=Tam.Tcode Where Icode='" & Replace(Trim(Mid(Prtkin.KtamCod(0), 1, 4)), "'", "''") & _
                        "' And TamIst.Ietos<=" & Prtkin.Ketos & " Order By TamIst.Icode,TamIst.Ietos,TamIst.Imonth", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If RstCst.RecordCount > 0 Then
                RstCst.MoveLast()
                ' Walks back from the newest row to the latest one in force at Ketos/Kmonth. E.g.
                ' rows 2019/7, 2020/1, 2020/6 with 2020/3: 2020/6 fails, 2020/1 is used.
                Do Until RstCst.Fields(0).Value < Prtkin.Ketos Or RstCst.Fields(1).Value <= Prtkin.Kmonth
                    RstCst.MovePrevious()
                    If RstCst.BOF Then Exit Do
                Loop
                ' Reaching BOF means every row was later than the period, so the zeros stay.
                If Not RstCst.BOF Then Cst(0) = RstCst.Fields(2).Value : Cst(1) = RstCst.Fields(3).Value
            End If
            RstCst.Close()
        End If
    End Sub

    Private Sub LoadLogs_LogArth(ByRef Arth As LogArth, ByRef Ocomp As String)
        Dim RstRslt2 As New ADODB.Recordset
        ' With no Logs row, Arth keeps whatever it held before.
        RstRslt2.Open("Select * From Logs Where Ccode='" & Replace(Ocomp, "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If RstRslt2.RecordCount > 0 Then
            For I = 0 To 39
                ' Each of the 40 codes is stored before LoadTamCod is called for the same index.
                Arth.DtamLogs(I, 1) = Trim(Mid(RstRslt2.Fields(1).Value, I * 4 + 1, 4))
                Call LoadTamCod(Arth, I)
                If I <= 19 Then
                    ' Cost codes (4 wide) and their 2-character values cover slots 0 to 19 only.
                    Arth.DcostLogs(I, 1) = Mid(RstRslt2.Fields(4).Value, I * 4 + 1, 4)
                    Arth.DcostLogs(I, 0) = Mid(RstRslt2.Fields(5).Value, I * 2 + 1, 2)
                End If
                If I <= 9 Then
                    ' The 40 Dtam descriptions come ten each from fields 2, 3, 15 and 16.
                    Arth.DtamLogs(I, 0) = Mid(RstRslt2.Fields(2).Value, I * 16 + 1, 16)
                    Arth.DtamLogs(I + 10, 0) = Mid(RstRslt2.Fields(3).Value, I * 16 + 1, 16)
                    Arth.DtamLogs(I + 20, 0) = Mid(RstRslt2.Fields(15).Value, I * 16 + 1, 16)
                    Arth.DtamLogs(I + 30, 0) = Mid(RstRslt2.Fields(16).Value, I * 16 + 1, 16)
                    ' The Depag code is stored before LoadEpagCod runs for that index, as with
                    ' LoadTamCod above.
                    Arth.DepagLogs1(I, 1) = Trim(Mid(RstRslt2.Fields(6).Value, I * 4 + 1, 4))
                    Call LoadEpagCod(Arth, I)
                    Arth.DepagLogs1(I, 0) = Mid(RstRslt2.Fields(7).Value, I * 16 + 1, 16)
                    Arth.DtritLogs(I) = Mid(RstRslt2.Fields(10).Value, I * 16 + 1, 16)
                End If
                If I <= 8 Then
                    Arth.DepagLogs2(I) = Mid(RstRslt2.Fields(8).Value, I * 16 + 1, 16)
                End If
                If I <= 10 Then
                    Arth.DempLogs(I) = Mid(RstRslt2.Fields(9).Value, I * 16 + 1, 16)
                    ' Fields 12 and 14 fill descriptions 11 to 21; WrtOne_LogArth reads 11 to 19
                    ' and 21 from here.
                    Arth.DhmLogs(I + 11) = Mid(RstRslt2.Fields(12).Value, I * 16 + 1, 16)
                    Arth.DypaLogs(I + 11) = Mid(RstRslt2.Fields(14).Value, I * 16 + 1, 16)
                    If I = 9 Then
                        ' Mid can return fewer than 16 characters, so entry 20 is padded with
                        ' spaces to 16.
                        Arth.DhmLogs(I + 11) = Arth.DhmLogs(I + 11) & New String(" "c, 16 - Len(Arth.DhmLogs(I + 11)))
                        Arth.DypaLogs(I + 11) = Arth.DypaLogs(I + 11) & New String(" "c, 16 - Len(Arth.DypaLogs(I + 11)))
                    End If
                End If
                If I <= 10 Then
                    ' Fields 11 and 13 fill descriptions 0 to 10: the per-kind slots, rows 8 and
                    ' 9, and column 10.
                    Arth.DhmLogs(I) = Mid(RstRslt2.Fields(11).Value, I * 16 + 1, 16)
                    Arth.DypaLogs(I) = Mid(RstRslt2.Fields(13).Value, I * 16 + 1, 16)
                End If
            Next
        End If
        RstRslt2.Close()
        ' Logs1 supplies only the five Dexodo descriptions, printed with kind 0.
        RstRslt2.Open("Select * From Logs1 Where Ccode='" & Replace(Ocomp, "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If RstRslt2.RecordCount > 0 Then
            For I = 0 To 4
                Arth.DexodoLogs(I) = Mid(RstRslt2.Fields(1).Value, I * 16 + 1, 16)
            Next
        End If
        RstRslt2.Close()
        RstRslt2 = Nothing
    End Sub

End Module
