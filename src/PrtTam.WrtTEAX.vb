' Exports one year and month of payroll rows as fixed-width contribution lines, written to file
' number 1, which is opened again for each company. WrtTEAX reads the rows in company and employee
' order, loads each into a Kinrec, and passes every amount line whose code is in the GetTameia
' list to SumOne_WrtTEAX. SumOne_WrtTEAX adds days, pay and contributions into ten category slots.
' When the employee or company changes, WrtOne_WrtTEAX rebalances, writes and clears those slots,
' and Transfer_WrtTEAX closes the company file, or deletes it if the company wrote nothing. The
' form-level I, the amount-line index, is shared by all four procedures.
Imports ADODB
Partial Public Class PrtTam
    Inherits System.Windows.Forms.Form

    '*************************************************************************************
    Private Sub WrtTEAX()
        Dim Prtkin As Kinrec
        Dim M As Byte, K As Byte, Barea As Byte, ArMhtr As String
        Dim Rst As New Recordset
        Dim Amounts(99) As String, Month(99) As String, Apodaxias(99) As Byte, Days(99) As Integer
        Dim EcoCode As String, YpoCode As String, N As Byte, ComFnd As Boolean, RowFnd As Boolean
        ' Slots 0 to 9 are the categories that WrtOne_WrtTEAX writes. Column 0 of Eispak collects
        ' KergazAx values and column 1 collects KergodAx values.
        Dim Dayos(9) As Short, Apoos(9) As Integer, Eispak(9, 1) As Integer, Posost(1) As Integer
        '----------------------------------------------------------------
        Prtkin.Initialize()
        On Error GoTo WrtTEAXErr
        EcoCode = "" : YpoCode = "" : RowFnd = False : ComFnd = False : I = 0
        '
        Do
            Dayos(I) = 0 : Apoos(I) = 0 : Eispak(I, 0) = 0 : Eispak(I, 1) = 0
            I = I + 1
        Loop Until I > 9
        ' Of the four lists, only Amounts is used below, as the set of amount codes to export.
        GetTameia(Amounts, Month, Apodaxias, Days)
        '
        Sql = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod," _
            & "Ergaz.EariMhtr,Company.Camt From (Kins Inner Join Ergaz On Ergaz.Ccode=" _
            & "Kins.Ccode And Ergaz.Ecode=Kins.Ecode) Inner Join Company On Company." _
            & "Ccode=Kins.Ccode Where Kins.OthPrg=0 And Kins.Kapod In (0,1,2,3,6,8) And Kins.Ketos=" _
            & Val(Etos.Text) & " And Kins.Kmonth=" & Val(Mon(0).Text)
        ' A non-empty SqlComp replaces every range filter built from C, Y and E.
        If SqlComp = "" Then
            ' The Kypo range is added only when a company range is given.
            If Trim(C(0)) <> "" Or Trim(C(1)) <> "" Or Trim(C(2)) <> "" Then
                Sql = Sql & " And Kins.Ccode>='" & Replace(C(0), "'", "''") & "' And Kins.Ccode<='" & Replace(C(1), "'", "''") & "'"
                If Ccode(2).Text <> New String("*", 10) Then Sql = Sql & " And Kins.Ccode Like '" & Replace(C(2), "'", "''") & "'"
                If Trim(Y(0)) <> "" Or Trim(Y(1)) <> "" Or Trim(Y(2)) <> "" Then
                    Sql = Sql & " And Kins.Kypo>='" & Replace(Y(0), "'", "''") & "' And Kins.Kypo<='" & Replace(Y(1), "'", "''") & "'"
                    If Ycode(2).Text <> New String("*", 4) Then Sql = Sql & " And Kins.Kypo Like '" & Replace(Y(2), "'", "''") & "'"
                End If
            End If
            ' And binds tighter than Or, so E(2) counts only when it is non-blank and also not ten
            ' asterisks.
            If Trim(E(0)) <> "" Or Trim(E(1)) <> "" Or Trim(E(2)) <> "" And E(2) <> New String("*", 10) Then
                Sql = Sql & " And Kins.Ecode>='" & Replace(E(0), "'", "''") & "' And Kins.Ecode<='" _
                    & Replace(E(1), "'", "''") & "'"
                If Ecode(2).Text <> New String("*", 10) Then Sql = Sql & " And Kins.Ecode Like '" & Replace(E(2), "'", "''") & "'"
            End If
        Else
            Sql = Sql & SqlComp
        End If
        ' Index 9 adds no Kapod filter.
        If Apod.SelectedIndex <> 9 Then Sql = Sql & " And Kapod=" & Apod.SelectedIndex
        ' The grouping below relies on this order, because it detects a new employee or company
        ' only by comparing each row with the previous one.
        Sql = Sql & " Order By Kins.Ccode,Kins.Ecode"
        '
        Rst.Open(Sql, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
        If Rst.RecordCount > 0 Then
            Rst.MoveFirst()
            '
            Do
                ' This flushes the employee just finished before the new row is summed.
                ' WrtOne_WrtTEAX steps back to that employee's last row to read its columns, then
                ' returns.
                If YpoCode <> "" And (YpoCode <> Rst.Fields(1).Value Or EcoCode <> Rst.Fields(0).Value) Then WrtOne_WrtTEAX(ArMhtr, Barea, Dayos, Apoos, M, Eispak, Rst, K, Prtkin, Posost)
                '
                If EcoCode = "" Or EcoCode <> Rst.Fields(0).Value Then
                    ' Closing the previous company file before opening the next one keeps file
                    ' number 1 free.
                    If EcoCode <> "" Then Transfer_WrtTEAX(ComFnd)
                    FlExtName = "C:\Feisf"
                    ' If GetFile fails, the whole export stops here, and the final RowFnd message
                    ' is skipped.
                    If Not GetFile(Rst.Fields(0).Value, "") Then GoTo NoErr
                    FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)
                End If
                EcoCode = Rst.Fields(0).Value : YpoCode = Rst.Fields(1).Value
                Prtkin.Ccode = Rst.Fields(0).Value : Prtkin.Ecode = Rst.Fields(1).Value
                Prtkin.Ketos = Rst.Fields(2).Value : Prtkin.Kmonth = Rst.Fields(3).Value
                Prtkin.Kapod = Rst.Fields(4).Value
                ' The fields set just above identify the row that LoadKinKin fills into Prtkin.
                LoadKinKin(Prtkin, False, True, True, False, False, False, False, False)
                I = 0
                Do
                    N = 0
                    Do
                        ' An amount line is summed once for every entry of Amounts that equals its
                        ' code. Blank codes and lines whose four contribution values sum to zero
                        ' are skipped.
                        If Prtkin.KtamCod(I) = Amounts(N) And Trim(Prtkin.KtamCod(I)) <> _
                           "" And Prtkin.KergazAx(I, 0) + Prtkin.KergodAx(I, 0) + Prtkin.KergazAx(I, 1) + Prtkin.KergodAx(I, 1) <> 0 Then _
                           SumOne_WrtTEAX(RowFnd, ComFnd, Prtkin, Rst, Posost, ArMhtr, K, Barea, Dayos, Apoos, M, Eispak)
                        N = N + 1
                    Loop Until N > 99
                    I = I + 1
                Loop Until I > 11
                Rst.MoveNext()
            Loop Until Rst.EOF
            ' The last employee has no following row to trigger a flush, so it is written here.
            If ComFnd = True Then WrtOne_WrtTEAX(ArMhtr, Barea, Dayos, Apoos, M, Eispak, Rst, K, Prtkin, Posost)
            Transfer_WrtTEAX(ComFnd)
        End If
        ' RowFnd stays False only if no amount line matched in any company. In that case message
        ' 18 is shown.
        If RowFnd = False Then
            FileClose(1)
            ErrMess(18, "", "", 0)
        End If
        GoTo NoErr
' An error closes file 1 and then falls through to the recordset cleanup.
WrtTEAXErr:
        MsgBox(Err.Description, vbCritical, "ΠΡΟΣΟΧΗ")
        FileClose(1)
NoErr:
        If Rst.State <> ObjectStateEnum.adStateClosed Then Rst.Close()
        Rst = Nothing
        On Error GoTo 0
    End Sub
    '*************************************************************************************
    Private Sub SumOne_WrtTEAX(ByRef RowFnd As Boolean, ByRef ComFnd As Boolean, ByRef Prtkin As Kinrec, ByRef RstRslt As Recordset, ByRef Posost() As Integer, ByRef ArMhtr As String, ByRef K As Byte, ByRef Barea As Byte, ByRef Days() As Short, ByRef Apods() As Integer, ByRef M As Byte, ByRef Eisf(,) As Integer)
        ' ComFnd marks the current company as having output. Transfer_WrtTEAX resets it.
        RowFnd = True : ComFnd = True
        ' Rates, area and ArMhtr are overwritten on each call, so the last matching line of the
        ' employee is what gets written.
        Posost(0) = Prtkin.Kposost(I, 0) : Posost(1) = Prtkin.Kposost(I, 1)
        Barea = Prtkin.Kbarea(I)
        ArMhtr = Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 2).Value, I * 10 + 1, 6))
        ' K is the category slot. Kapod 0 and 6 go to slot 0, 8 to 1, 2 to 2, 1 to 3 and 3 to 4.
        Select Case Prtkin.Kapod
            Case 0, 6 : K = 0
            Case 1 : K = 3
            Case 2 : K = 2
            Case 3 : K = 4
            Case 8 : K = 1
        End Select
        Dim Idioi As Int32
        If Prtkin.Kapod <> 8 Then
            ' Each KdtAsth value is divided by 10 and rounded before summing. For example, 25 and
            ' 14 give 3 + 1 = 4 days.
            Idioi = RoundNum(Prtkin.KdtAsth(0) / 10, 0) + RoundNum(Prtkin.KdtAsth(1) / 10, 0) + _
                    RoundNum(Prtkin.KdtAsth(2) / 10, 0) + RoundNum(Prtkin.KdtAsth(3) / 10, 0) + _
                    RoundNum(Prtkin.KdtAsth(4) / 10, 0) + RoundNum(Prtkin.KdtAsth(5) / 10, 0)
            ' When those days are present, they go to slot 5 and are taken out of the slot 0 days
            ' below.
            If Idioi Then
                Days(5) = Days(5) + Idioi : Apods(5) = Apods(5) + _
                          Prtkin.Kaxia3 + Prtkin.Kepidoma
                For M = 0 To 28 : If Mid(Prtkin.Kstype, M + 2, 1) <> "Α" Then Apods(5) = _
                                      Apods(5) + Prtkin.Ksposo(M, 1)
                Next M
                ' Slot 5 contributions are assigned, not added, from column 1 of line I.
                Eisf(5, 0) = Prtkin.KergazAx(I, 1) : Eisf(5, 1) = Prtkin.KergodAx(I, 1)
            End If
            If K = 0 Then Days(K) = Days(K) + Prtkin.Kdays - Idioi
            Apods(K) = Apods(K) + Prtkin.Kmisthos + Prtkin.KprosDoro
            For M = 0 To 28
                If Mid(Prtkin.Kstype, M + 2, 1) <> "Α" Then Apods(K) = Apods(K) + _
                    Prtkin.Ksposo(M, 0)
                ' Slot 7 gathers Kaxia(0..11), slot 6 gathers Kprim and slot 8 gathers Kisol,
                ' whatever K is.
                If M <= 11 Then Apods(7) = Apods(7) + Prtkin.Kaxia(M)
                ' The first five KepidAxia values go to slot K when their KepTakt is 1, and to
                ' slot 9 otherwise.
                If M <= 4 Then If Prtkin.KepTakt(M) = 1 Then Apods(K) = Apods(K) + _
                    Prtkin.KepidAxia(M) Else Apods(9) = Apods(9) + Prtkin.KepidAxia(M)
            Next M
            Apods(6) = Apods(6) + Prtkin.Kprim
            Apods(8) = Apods(8) + Prtkin.Kisol
            Eisf(K, 0) = Eisf(K, 0) + Prtkin.KergazAx(I, 0)
            Eisf(K, 1) = Eisf(K, 1) + Prtkin.KergodAx(I, 0)
        Else
            ' Kapod 8 writes only slot 1, replacing earlier values instead of adding to them.
            Apods(K) = Prtkin.Kanadrom - Prtkin.KanNoEisf
            Eisf(K, 0) = Prtkin.KergazAx(I, 0) : Eisf(K, 1) = Prtkin.KergodAx(I, 0)
        End If
    End Sub
    '*************************************************************************************
    Private Sub WrtOne_WrtTEAX(ByRef ArMhtr As String, ByRef Barea As Byte, ByRef Days() As Short, ByRef Apods() As Integer, ByRef M As Byte, ByRef Eisf(,) As Integer, ByRef RstRslt As Recordset, ByRef K As Byte, ByRef Prtkin As Kinrec, ByRef Posost() As Integer)
        ' The caller is already on the next employee's row, or at EOF, so this selects the
        ' finished employee's last row.
        If RstRslt.EOF = True Then RstRslt.MoveLast() Else RstRslt.MovePrevious()
        If Posost(0) + Posost(1) Then
            M = 2
            Do
                ' Slots 2 to 5 get their pay back-computed from their contributions, with
                ' 1,000,000 as the rate scale. For example, 450 at a combined rate of 225000 gives
                ' 450 × 1000000 / 225000 = 2000.
                Apods(M) = RoundNum((Eisf(M, 0) + Eisf(M, 1)) * (1000000 / (Posost(0) + Posost(1))), 0)
                M = M + 1
            Loop Until M > 5
        End If
        Dim SumApod As Integer
        ' Slot 0's contributions form the budget that is spread over slots 0, 6, 7, 8 and 9, in
        ' that order.
        SumApod = Eisf(0, 0) + Eisf(0, 1)
        M = 0
        Do
            If Apods(M) <> 0 And (M = 0 Or M >= 6) Then
                ' For example, with rates 150000 and 100000 and a budget of 500, pay of 1600 in
                ' slot 0 costs 400. Pay of 600 in slot 6 would cost 150, which is more than the
                ' 100 left, so slot 6 is cut to 400 pay (60 + 40) and the loop stops.
                If (CDbl(Apods(M)) * (Posost(0) + Posost(1))) / 1000000 > SumApod Then
                    Apods(M) = RoundNum((SumApod * (1000000 / (Posost(0) + Posost(1)))), 0)
                    Eisf(M, 0) = RoundNum((Apods(M) * (Posost(0) / 1000000)), 0)
                    Eisf(M, 1) = RoundNum((Apods(M) * (Posost(1) / 1000000)), 0)
                    Exit Do
                Else
                    Eisf(M, 0) = RoundNum((Apods(M) * (Posost(0) / 1000000)), 0)
                    Eisf(M, 1) = RoundNum((Apods(M) * (Posost(1) / 1000000)), 0)
                    SumApod = SumApod - Eisf(M, 0) - Eisf(M, 1)
                End If
            End If
            M = M + 1
        Loop Until M > 9
        '--------- Γραφή ----------
        Lin = "" : M = 0
        Do
            If Eisf(M, 0) + Eisf(M, 1) Then
                Lin = "" : K = 0
                Do
                    ' Camt holds up to ten 24-character entries. The 7 characters after the
                    ' 4-character code matching EidTam become the line prefix. If no code matches,
                    ' the line starts empty.
                    If EidTam.Text = Mid(RstRslt.Fields(RstRslt.Fields.Count - 1).Value, K * 24 + 1, 4) Then
                        Lin = Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 1).Value, K * 24 + 5, 7))
                        Lin = New String("0", 7 - Len(Lin)) & Lin & "0000" : Exit Do
                    End If
                    K = K + 1
                Loop Until K > 9
                ' Each numeric field is left-padded with zeros. Values wider than the field are
                ' written unpadded.
                Lin = Lin & New String("0", 6 - Len(ArMhtr)) & ArMhtr
                Lin = Lin & Microsoft.VisualBasic.Right(Etos.Text, 2)
                Lin = Lin & IIf(Val(Mon(0).Text) <= 9, "0" & Val(Mon(0).Text), CStr(Val(Mon(0).Text)))
                ' Slots 0 to 4 are written as codes 01 to 05, slot 5 as 07, and slots 6 to 9 as 08
                ' to 11.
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
                End Select
                Wstr = Format(Days(M), "##0")
                If Len(Wstr) < 3 Then Wstr = New String("0", 3 - Len(Wstr)) & Wstr
                Lin = Lin & Wstr
                If Barea = 1 Then Lin = Lin & "2" Else Lin = Lin & "1"
                Wstr = Format(Apods(M), "########0")
                If Len(Wstr) < 9 Then Wstr = New String("0", 9 - Len(Wstr)) & Wstr
                Lin = Lin & Wstr
                '---------------------------------------
                Wstr = Format(Eisf(M, 0), "########0")
                If Len(Wstr) < 8 Then Wstr = New String("0", 8 - Len(Wstr)) & Wstr
                Lin = Lin & Wstr
                Wstr = Format(Eisf(M, 1), "########0")
                If Len(Wstr) < 8 Then Wstr = New String("0", 8 - Len(Wstr)) & Wstr
                Lin = Lin & Wstr
                Lin = Lin & "00000000000000000000000000000000000000000000000000000000"
                ' The line ends in 4 if Ifull or Iplhres is 0, otherwise in 3 if IypalOrom is 2,
                ' otherwise in 1.
                If Prtkin.Ifull = 0 Or Prtkin.Iplhres = 0 Then Lin = Lin & "4" Else _
                    If Prtkin.IypalOrom = 2 Then Lin = Lin & "3" Else Lin = Lin & "1"
                PrintLine(1, Lin)
            End If
            M = M + 1
        Loop Until M > 9
        ' Clearing the slots here lets the next employee start from zero.
        I = 0
        Do
            Days(I) = 0 : Apods(I) = 0 : Eisf(I, 0) = 0 : Eisf(I, 1) = 0
            I = I + 1
        Loop Until I > 9
        ' This moves the recordset back to the row the caller was on, or to EOF after the final
        ' flush.
        RstRslt.MoveNext()
    End Sub
    '*************************************************************************************
    ''' <summary>Hands the company's file over, or closes and deletes it if the company wrote nothing.</summary>
    Private Sub Transfer_WrtTEAX(ByRef ComFnd As Boolean)
        If Not ComFnd Then FileClose(1) : Kill(FlExtName) : Exit Sub
        FileClose(1)
        ' Resetting ComFnd makes the next company's file start unmarked.
        ComFnd = False
        ErrMess(43, "", "", 0)
    End Sub
End Class
