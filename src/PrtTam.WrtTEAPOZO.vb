' Writes fixed-width contribution export files for one year and month from payroll rows, one file
' per company and Kapod value. WrtTEAPOZO reads Kins joined with Ergaz and Company and opens file
' number 1 each time the company or Kapod changes. For each fund slot of the loaded KinRec that
' matches a code from GetTameia and has nonzero contributions, it calls SumOne and then WrtOne.
' SumOne accumulates days, amounts and contributions into arrays indexed by line type, and WrtOne
' writes one "1" record per nonzero slot and then clears those arrays. WrtSums writes the file's
' "2" total record and Transfer closes the file, always in that order before the next file opens
' or the run ends.
Imports ADODB
Imports VB = Microsoft.VisualBasic
Partial Public Class PrtTam
    Inherits System.Windows.Forms.Form
    Private Sub WrtTEAPOZO()
        'Praksh: Ektypwsh ths TEAPOZ me arxhio
        Dim RstRslt As New Recordset
        ' Only ArMhtrCom is read here: it holds the 100 fund codes that GetTameia fills, and each
        ' Prtkin fund slot is matched against them.
        Dim ArMhtrCom(99) As String
        Dim ArMhtrErg(99) As String, ErgArea(99) As Byte, ErgFrndTei(99) As Integer
        Dim Prtkin As KinRec
        Dim LastCod As String
        Dim WApod As Byte, Barea As Byte, Barea1 As Byte, ArMhtrErg1 As String, ArMhtrCom1 As String
        Dim LastApod As Short, ComFnd As Boolean
        Dim A As Integer, B As Integer, ApodTyp As String, J As Byte
        ' Days, Apods and Eisf are indexed 0 to 10 by line type, and the second index of Eisf
        ' splits the two contribution shares. Posost holds the two rates of the current fund slot.
        ' Seisf, A and B are the running file totals for WrtSums.
        Dim Seisf(2) As Integer, RowFnd As Boolean, Posost(1) As Integer, Days(10) As Short, Apods(10) As Integer, Eisf(10, 1) As Integer
        Prtkin.Initialize()
        On Error GoTo ErrorHand
        ' An empty LastCod and a LastApod of -1 mean no file is open yet, so the first row always
        ' starts a file.
        LastCod = ""
        RowFnd = False
        ComFnd = False
        LastApod = -1
        For I = 0 To 10
            Days(I) = 0
            Apods(I) = 0
            Eisf(I, 0) = 0
            Eisf(I, 1) = 0
        Next I
        A = 0 : B = 0 : Seisf(0) = 0 : Seisf(1) = 0
        GetTameia(ArMhtrCom, ArMhtrErg, ErgArea, ErgFrndTei)
        Sql = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod,Ergaz.Eepon,Ergaz.Eonoma,Ergaz.EariMhtr,Company.Camt" _
        & " From (Kins Inner Join Ergaz On Ergaz.Ccode=Kins.Ccode And Ergaz.Ecode=Kins.Ecode) Inner Join Company On Company.Ccode=Kins.Ccode Where Kins.OthPrg=0" _
        & " And Kins.Kapod In (0,1,2,3,6,8) And Kins.Ketos=" & Val(Etos.Text) & " And Kins.Kmonth=" & Val(Mon(0).Text)
        ' A non-empty SqlComp replaces all the range filters below.
        If SqlComp = "" Then
            If Trim(C(0)) <> "" Or Trim(C(1)) <> "" Or Trim(C(2)) <> "" Then
                ' Single quotes are doubled so the typed codes stay inside their SQL string
                ' literals.
                Sql = Sql & " And Kins.Ccode>='" & Replace(C(0), "'", "''") & "' And Kins.Ccode<='" & Replace(C(1), "'", "''") & "'"
                If Ccode(2).Text <> New String("*", 10) Then _
                    Sql = Sql & " And Kins.Ccode Like '" & Replace(C(2), "'", "''") & "'"
                ' The Kypo range is added only when a company filter is also present.
                If Trim(Y(0)) <> "" Or Trim(Y(1)) <> "" Or Trim(Y(2)) <> "" Then
                    Sql = Sql & " And Kins.Kypo>='" & Replace(Y(0), "'", "''") & "' And Kins.Kypo<='" & Replace(Y(1), "'", "''") & "'"
                    If Ycode(2).Text <> New String("*", 4) Then _
                        Sql = Sql & " And Kins.Kypo Like '" & Replace(Y(2), "'", "''") & "'"
                End If
            End If
            ' And binds first: the filter applies if E(0) or E(1) is filled, or if E(2) is filled
            ' and is not ten asterisks.
            If Trim(E(0)) <> "" Or Trim(E(1)) <> "" Or Trim(E(2)) <> "" And E(2) <> New String("*", 10) Then
                Sql = Sql & " And Kins.Ecode>='" & Replace(E(0), "'", "''") & "' And Kins.Ecode<='" & Replace(E(1), "'", "''") & "'"
                If Ecode(2).Text <> New String("*", 10) Then _
                    Sql = Sql & " And Kins.Ecode Like '" & Replace(E(2), "'", "''") & "'"
            End If
        Else
            Sql = Sql & SqlComp
        End If
        ' Index 9 means every Kapod. Any other selection is used directly as the Kapod value.
        If Apod.SelectedIndex <> 9 Then _
            Sql = Sql & " And Kapod=" & Apod.SelectedIndex
        ' Year and month are fixed, so rows group by company and then Kapod. The change test below
        ' relies on this grouping to give each company/Kapod pair exactly one file.
        Sql = Sql & " Order By Kins.Ccode,Kins.Ketos,Kins.Kmonth,Kins.Kapod"
        RstRslt.Open(Sql, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
        If RstRslt.RecordCount > 0 Then
            RstRslt.MoveFirst()
            Do Until RstRslt.EOF
                ' And binds tighter than Or. A new file starts on the first row, on a change of
                ' Kapod and on a change of company.
                If LastApod <> -1 And LastApod <> RstRslt.Fields(4).Value Or LastCod = "" Or LastCod <> RstRslt.Fields(0).Value Then
                    ' The previous file gets its total record and is closed before the next one is
                    ' opened on file number 1.
                    If LastCod <> "" Then
                        WrtSums_WrtTEAPOZO(ArMhtrCom1, Seisf, A, B, ApodTyp)
                        Transfer_WrtTEAPOZO(ComFnd)
                    End If
                    For WApod = 0 To 9
                        ' Camt is read as ten 24-character slots: 4 characters of code are
                        ' compared with EidTam, and the next 9 are the company number.
                        If EidTam.Text = Mid(RstRslt.Fields(RstRslt.Fields.Count - 1).Value, WApod * 24 + 1, 4) Then
                            ArMhtrCom1 = Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 1).Value, WApod * 24 + 5, 9))
                            ' The number is left-padded with zeros to 9 characters, so "12345"
                            ' becomes "000012345".
                            ArMhtrCom1 = New String("0", 9 - Len(ArMhtrCom1)) & ArMhtrCom1
                            Exit For
                        End If
                    Next WApod
                    FixApodType_WrtTEAPOZO(RstRslt, ApodTyp)
                    ' The name is C:\K, then the last two digits of Etos, the month padded to two
                    ' digits (3 becomes "03"), then ApodTyp and the padded company number.
                    FlExtName = "C:\K" & VB.Right(Etos.Text, 2) & IIf(Val(Mon(0).Text) <= 9, "0" & Val(Mon(0).Text), Mon(0).Text) & ApodTyp & Trim(ArMhtrCom1)
                    ' If GetFile returns False, the whole run stops through ExitSub without
                    ' writing anything more.
                    If GetFile(RstRslt.Fields(0).Value, "") Then
                        FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)
                    Else
                        GoTo ExitSub
                    End If
                End If
                LastCod = RstRslt.Fields(0).Value
                LastApod = RstRslt.Fields(4).Value
                With Prtkin
                    .Ccode = RstRslt.Fields(0).Value
                    .Ecode = RstRslt.Fields(1).Value
                    .Ketos = RstRslt.Fields(2).Value
                    .Kmonth = RstRslt.Fields(3).Value
                    .Kapod = RstRslt.Fields(4).Value
                    ' Prtkin must be reloaded for every row, because SumOne reads its fund slots,
                    ' amounts and days.
                    LoadKinKin(Prtkin, 0, 1, 1, 0, 0, 0, 0, 0)
                    For I = 0 To 11
                        For J = 0 To 99
                            ' A slot counts only when its code is one of the GetTameia codes and
                            ' at least one of its four contribution values is nonzero.
                            If .KtamCod(I) = ArMhtrCom(J) And Trim(.KtamCod(I)) <> "" _
                                And (.KergazAx(I, 0) + .KergodAx(I, 0) + .KergazAx(I, 1) + .KergodAx(I, 1)) <> 0 Then
                                ' WApod, Barea1 and Barea are reused as ByRef scratch: SumOne
                                ' writes the slot index and the area into them, and WrtOne uses
                                ' Barea as its loop counter.
                                SumOne_WrtTEAPOZO(RowFnd, ComFnd, Posost, Prtkin, RstRslt, WApod, Barea1, ArMhtrErg1, Days, Apods, Barea, Eisf)
                                WrtOne_WrtTEAPOZO(Posost, Days, Apods, Eisf, Barea, ArMhtrCom1, ArMhtrErg1, Prtkin, Barea1, RstRslt, A, B, Seisf)
                            End If
                        Next J
                    Next I
                End With
                RstRslt.MoveNext()
            Loop
            ' The last open file still needs its total record and close after the loop ends.
            WrtSums_WrtTEAPOZO(ArMhtrCom1, Seisf, A, B, ApodTyp)
            Transfer_WrtTEAPOZO(ComFnd)
        End If
        ' RowFnd stays False if no row had a matching fund slot. In that case message 18 is shown
        ' instead.
        If Not RowFnd Then
            FileClose(1)
            ErrMess(18, "", "", 0)
        End If
        GoTo ExitSub
ErrorHand:
        ' A failure at any step reports the error and closes file 1. The recordset is then closed
        ' at ExitSub.
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        FileClose(1)
ExitSub:
        If RstRslt.State <> ObjectStateEnum.adStateClosed Then RstRslt.Close()
        RstRslt = Nothing
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Maps Kapod to the two-digit type used in the file name and the total record. Other values
    ''' leave ApodTyp unchanged, but the query admits only these six.
    ''' </summary>
    Private Sub FixApodType_WrtTEAPOZO(ByRef RstRslt As ADODB.Recordset, ByRef ApodTyp As String)
        Select Case RstRslt.Fields(4).Value
            Case 0 : ApodTyp = "01"
            Case 1 : ApodTyp = "04"
            Case 2 : ApodTyp = "03"
            Case 3 : ApodTyp = "05"
            Case 6 : ApodTyp = "15"
            Case 8 : ApodTyp = "02"
        End Select
    End Sub
    Private Sub SumOne_WrtTEAPOZO(ByRef RowFnd As Boolean, ByRef ComFnd As Boolean, ByRef Posost() As Integer, _
    ByRef Prtkin As KinRec, ByRef RstRslt As ADODB.Recordset, ByRef K As Byte, ByRef Barea As Byte, ByRef ArMhtrErg As String, ByRef Days() As Short, ByRef Apods() As Integer, ByRef M As Byte, ByRef Eisf(,) As Integer)
        'Praksh: Ypologismos
        RowFnd = True : ComFnd = True
        Posost(0) = Prtkin.Kposost(I, 0)
        Posost(1) = Prtkin.Kposost(I, 1)
        Barea = Prtkin.Kbarea(I)
        ' EariMhtr holds one 10-character entry per fund slot, and 9 characters of each are taken
        ' as the employee number.
        ArMhtrErg = Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 2).Value, I * 10 + 1, 9))
        ArMhtrErg = New String("0", 9 - Len(ArMhtrErg)) & ArMhtrErg
        ' K is the slot-array index for this Kapod, with 0 mapping to 0, 1 to 3, 2 to 2, 3 to 4, 6
        ' to 10 and 8 to 1.
        Select Case Prtkin.Kapod
            Case 0 : K = 0
            Case 1 : K = 3
            Case 2 : K = 2
            Case 3 : K = 4
            Case 6 : K = 10
            Case 8 : K = 1
        End Select
        Dim DtAsth As Integer = 0
        If Prtkin.Kapod <> 8 Then
            ' Each of the six KdtAsth values is divided by 10 and rounded before summing. For
            ' example, 40 and 20 give 4 + 2 = 6 days.
            DtAsth = RoundNum(Prtkin.KdtAsth(0) / 10, 0) + _
                RoundNum(Prtkin.KdtAsth(1) / 10, 0) + _
                RoundNum(Prtkin.KdtAsth(2) / 10, 0) + _
                RoundNum(Prtkin.KdtAsth(3) / 10, 0) + _
                RoundNum(Prtkin.KdtAsth(4) / 10, 0) + _
                RoundNum(Prtkin.KdtAsth(5) / 10, 0)
            If DtAsth <> 0 Then
                ' Those days, with Kaxia3, Kepidoma and the non-"Α" second amounts, go into slot
                ' 5, which uses the slot's second contribution column.
                Days(5) = Days(5) + DtAsth
                Apods(5) = Apods(5) + Prtkin.Kaxia3 + Prtkin.Kepidoma
                For M = 0 To 28
                    If Mid$(Prtkin.Kstype, M + 2, 1) <> "Α" Then
                        Apods(5) = Apods(5) + Prtkin.Ksposo(M, 1)
                    End If
                Next M
                Eisf(5, 0) = Prtkin.KergazAx(I, 1)
                Eisf(5, 1) = Prtkin.KergodAx(I, 1)
            End If
            ' Only slots 0 and 10 carry days, and the days moved to slot 5 are taken out. For
            ' example, Kdays 25 with DtAsth 4 leaves 21.
            If K = 0 Or K = 10 Then _
                Days(K) = Days(K) + Prtkin.Kdays - DtAsth
            Apods(K) = Apods(K) + Prtkin.Kmisthos + Prtkin.KprosDoro
            For M = 0 To 28
                ' Items whose Kstype character at position M+2 is "Α" are skipped.
                If Mid$(Prtkin.Kstype, M + 2, 1) <> "Α" Then
                    Apods(K) = Apods(K) + Prtkin.Ksposo(M, 0)
                End If
                ' The 12 Kaxia values go to slot 7. The five KepidAxia values go to slot K when
                ' KepTakt is 1 and to slot 9 otherwise.
                If M <= 11 Then Apods(7) = Apods(7) + Prtkin.Kaxia(M)
                If M <= 4 Then
                    If Prtkin.KepTakt(M) = 1 Then : Apods(K) = Apods(K) + Prtkin.KepidAxia(M)
                    Else : Apods(9) = Apods(9) + Prtkin.KepidAxia(M)
                    End If
                End If
            Next M
            Apods(6) = Apods(6) + Prtkin.Kprim
            Apods(8) = Apods(8) + Prtkin.Kisol
            Eisf(K, 0) = Prtkin.KergazAx(I, 0)
            Eisf(K, 1) = Prtkin.KergodAx(I, 0)
        Else
            ' For Kapod 8 the amount is assigned rather than added, and no days are counted.
            Apods(K) = Prtkin.Kanadrom - Prtkin.KanNoEisf
            Eisf(K, 0) = Prtkin.KergazAx(I, 0)
            Eisf(K, 1) = Prtkin.KergodAx(I, 0)
        End If
    End Sub
    ''' <summary>
    ''' Turns the accumulated slots into output records, adds them to the file totals and zeroes the
    ''' slot arrays so the next matching fund slot starts fresh.
    ''' </summary>
    Private Sub WrtOne_WrtTEAPOZO(ByRef Posost() As Integer, ByRef Days() As Short, _
    ByRef Apods() As Integer, ByRef Eisf(,) As Integer, ByRef M As Byte, ByRef ArMhtrCom As String, ByRef ArMhtrErg As String, ByRef Prtkin As KinRec, ByRef Barea As Byte, ByRef RstRslt As ADODB.Recordset, ByRef Sdays As Integer, ByRef Sapods As Integer, ByRef Seisf() As Integer)
        'Praksh: Ektypwsh ths TEAPOZ me arxhio
        If Posost(0) + Posost(1) <> 0 Then
            ' For slots 1 to 5 and 10, the amount is recomputed from the contributions, with rates
            ' scaled by 1,000,000. For example, contributions of 200 at a total rate of 200000
            ' give 200 × 5 = 1000.
            For M = 1 To 5
                Apods(M) = RoundNum((Eisf(M, 0) + Eisf(M, 1)) * (1000000 / (Posost(0) + Posost(1))), 0)
            Next M
            Apods(10) = RoundNum((Eisf(10, 0) + Eisf(10, 1)) * (1000000 / (Posost(0) + Posost(1))), 0)
        End If
        ' Y1 is the slot-0 contribution, which is shared out in turn over slots 0 and 6 to 9. For
        ' example, at a total rate of 250000 (shares 100000 and 150000), an amount of 2000 takes
        ' 200 + 300 = 500. If Y1 was 500, the next nonzero slot is then capped to 0 and the loop
        ' stops.
        Dim Y1 As Integer = Eisf(0, 0) + Eisf(0, 1)
        For M = 0 To 9
            If Apods(M) <> 0 And (M = 0 Or M >= 6) Then
                If CDbl(Apods(M)) * (Posost(0) + Posost(1)) / 1000000 > Y1 Then
                    Apods(M) = RoundNum(Y1 * (1000000 / (Posost(0) + Posost(1))), 0)
                    Eisf(M, 0) = RoundNum(Apods(M) * (Posost(0) / 1000000), 0)
                    Eisf(M, 1) = RoundNum(Apods(M) * (Posost(1) / 1000000), 0)
                    Exit For
                Else
                    Eisf(M, 0) = RoundNum(Apods(M) * (Posost(0) / 1000000), 0)
                    Eisf(M, 1) = RoundNum(Apods(M) * (Posost(1) / 1000000), 0)
                    Y1 = Y1 - Eisf(M, 0) - Eisf(M, 1)
                End If
            End If
        Next M
        Lin = ""
        For M = 0 To 10
            If Eisf(M, 0) + Eisf(M, 1) <> 0 Then
                ' The record starts with "1", the company number, nine zeros, the employee number,
                ' the year and the two-digit month, followed by the type code for the slot.
                Lin = "1" & ArMhtrCom & "000000000" & ArMhtrErg & Etos.Text _
                & IIf(Val(Mon(0).Text) <= 9, "0" & Val(Mon(0).Text), Mon(0).Text)
                Select Case M
                    Case 0 : Lin = Lin & "01"
                    Case 1 : Lin = Lin & "02"
                    Case 2 : Lin = Lin & "03"
                    Case 3 : Lin = Lin & "04"
                    Case 4 : Lin = Lin & "05"
                    Case 5 : Lin = Lin & "07"
                    Case 6 : Lin = Lin & "08"
                    Case 7 : Lin = Lin & "09"
                    Case 8 : Lin = Lin & "10"
                    Case 9 : Lin = Lin & "11"
                    Case 10 : Lin = Lin & "15"
                End Select
                Lin = Lin & "1"
                If M = 1 Then
                    ' Only slot 1 carries a period, running from day 01 of the first KanEt/KanMon
                    ' month to the last day of the second. Other slots put 16 zeros here.
                    Lin = Lin & Prtkin.KanEt(0) & IIf(Prtkin.KanMon(0) <= 9, "0" & Prtkin.KanMon(0), Prtkin.KanMon(0)) & "01"
                    Lin = Lin & Prtkin.KanEt(1) & IIf(Prtkin.KanMon(1) <= 9, "0" & Prtkin.KanMon(1), Prtkin.KanMon(1))
                    Wstr = GetMaxMonthDay(Prtkin.KanEt(1), Prtkin.KanMon(1))
                    Lin = Lin & New String("0", 2 - Len(Wstr)) & Wstr
                Else
                    Lin = Lin & New String("0", 16)
                End If
                Lin = Lin & "01"
                ' An area of 1 is written as "2", and any other area as "1".
                If Barea = 1 Then
                    Lin = Lin & "2"
                Else
                    Lin = Lin & "1"
                End If
                ' Days are zero-padded to 3 digits, the amount to 9, and each contribution share
                ' to 8.
                Wstr = Format(Days(M), "##0")
                If Len(Wstr) < 3 Then
                    Wstr = New String("0", 3 - Len(Wstr)) & Wstr
                End If
                Lin = Lin & Wstr
                Wstr = Format(Apods(M), "########0")
                If Len(Wstr) < 9 Then
                    Wstr = New String("0", 9 - Len(Wstr)) & Wstr
                End If
                Lin = Lin & Wstr
                Wstr = Format(Eisf(M, 0), "########0")
                If Len(Wstr) < 8 Then
                    Wstr = New String("0", 8 - Len(Wstr)) & Wstr
                End If
                Lin = Lin & Wstr
                Wstr = Format(Eisf(M, 1), "########0")
                If Len(Wstr) < 8 Then
                    Wstr = New String("0", 8 - Len(Wstr)) & Wstr
                End If
                Lin = Lin & Wstr
                Lin = Lin & New String("0", 72)
                ' "1" is written when IorioAsf is 0, and "0" otherwise.
                If Prtkin.IorioAsf = 0 Then : Lin = Lin & "1"
                Else : Lin = Lin & "0"
                End If
                Lin = Lin & New String("0", 9)
                ' The last four fields are Eepon and Eonoma, padded with spaces to 30 and 20
                ' characters.
                Lin = Lin & RstRslt.Fields(RstRslt.Fields.Count - 4).Value & New String(" ", 30 - Len(RstRslt.Fields(RstRslt.Fields.Count - 4).Value))
                Lin = Lin & RstRslt.Fields(RstRslt.Fields.Count - 3).Value & New String(" ", 20 - Len(RstRslt.Fields(RstRslt.Fields.Count - 3).Value))
                PrintLine(1, Lin)
                Sdays = Sdays + Days(M)
                Sapods = Sapods + Apods(M)
                Seisf(0) = Seisf(0) + Eisf(M, 0)
                Seisf(1) = Seisf(1) + Eisf(M, 1)
            End If
        Next M
        ' Clearing here is required because SumOne adds into these arrays.
        For M = 0 To 10
            Days(M) = 0
            Apods(M) = 0
            Eisf(M, 0) = 0
            Eisf(M, 1) = 0
        Next M
    End Sub
    Private Sub WrtSums_WrtTEAPOZO(ByRef ArMhtrCom As String, ByRef Seisf() As Integer, ByRef Sdays As Integer, ByRef Sapods As Integer, ByRef ApodTyp As String)
        ' The total record starts with "2", the company number, nine zeros, the year, the month,
        ' ApodTyp and "1".
        Lin = "2" & ArMhtrCom & "000000000" & Etos.Text _
        & IIf(Val(Mon(0).Text) <= 9, "0" & _
              Val(Mon(0).Text), Mon(0).Text) & ApodTyp & "1"
        ' The totals are zero-padded: days to 6 digits, amounts to 11, and each share to 10.
        Wstr = Format(Sdays, "#####0")
        If Len(Wstr) < 6 Then
            Wstr = New String("0", 6 - Len(Wstr)) & Wstr
        End If
        Lin = Lin & Wstr
        Wstr = Format(Sapods, "##########0")
        If Len(Wstr) < 11 Then
            Wstr = New String("0", 11 - Len(Wstr)) & Wstr
        End If
        Lin = Lin & Wstr
        Wstr = Format(Seisf(0), "#########0")
        If Len(Wstr) < 10 Then
            Wstr = New String("0", 10 - Len(Wstr)) & Wstr
        End If
        Lin = Lin & Wstr
        Wstr = Format(Seisf(1), "#########0")
        If Len(Wstr) < 10 Then
            Wstr = New String("0", 10 - Len(Wstr)) & Wstr
        End If
        Lin = Lin & Wstr
        ' Sdate is written as yyyyMMdd between 90 zeros and 53 trailing spaces.
        Lin = Lin & New String("0", 90) & Format(Sdate, "yyyyMMdd") & New String(" ", 53)
        PrintLine(1, Lin)
        ' The totals are reset so the next file starts counting from zero.
        Sdays = 0 : Sapods = 0 : Seisf(0) = 0 : Seisf(1) = 0
    End Sub
    ''' <summary>
    ''' Closes file 1, shows message 43 and clears ComFnd. It must run after WrtSums, because that
    ''' method writes to file 1.
    ''' </summary>
    Private Sub Transfer_WrtTEAPOZO(ByRef ComFnd As Boolean)
        FileClose(1)
        ErrMess(43, "", "", 0)
        ComFnd = False
    End Sub
End Class
