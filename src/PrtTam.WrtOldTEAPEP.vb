' Builds fixed-width text export files of payroll contributions, one file per company, from an
' ADODB query over the Kins, Ergaz and Company tables for the year and month on the form.
' WrtOldTEAPEP walks the rows ordered by company, Kapod and employee. For each matching fund slot
' it calls SumOne_WrtOldTEAPEP, which adds amounts into per-category arrays. It flushes each
' employee and each company when the codes change. The TEAYFE routines show the writing side:
' WrtOne_WrtTEAYFE turns one employee's sums into type "1" lines and adds them to company totals,
' and Transfer_WrtTEAYFE writes the type "2" total lines through WrtSums_WrtTEAYFE before closing
' file 1. All of them share file number 1, FlExtName, the Lin and Wstr buffers and the loop index
' I.
Partial Public Class PrtTam
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

#Region "Other Subs"

    ''' <summary>
    ''' Writes one employee's detail lines. Apods holds per-category bases and Eisf(category, part,
    ''' side) holds contributions. Posost holds the two rates in millionths of the base. On return
    ''' every per-category array is zeroed and the recordset is back where the caller left it.
    ''' </summary>
    Private Sub WrtOne_WrtTEAYFE(ByRef Posost() As Integer, ByRef EarMhtr As String, ByRef Days() As Short, ByRef Apods() As Integer, ByRef Eisf(,,) As Integer, ByRef RstRslt As ADODB.Recordset, ByRef M As Byte, ByRef Prtkin As Kinrec, ByRef Barea As Byte, ByRef K As Byte, ByRef CarMhtr As String, ByRef Sdays As Integer, ByRef Sapods As Integer, ByRef Seisf(,) As Integer)

        ' The caller has already moved past this employee's rows, so the cursor steps back one row
        ' onto that employee's last row. Fields of that row feed the lines below; MoveNext at the
        ' end undoes the step.
        If RstRslt.EOF Then
            RstRslt.MoveLast()
        Else
            RstRslt.MovePrevious()
        End If

        ' A zero rate sum skips the recomputation and so avoids dividing by zero. Example:
        ' contributions 600 and 900 with rates summing to 150000 give a base of 1500 * 1000000 /
        ' 150000 = 10000.
        If Posost(0) + Posost(1) Then
            For M = 2 To 5
                Apods(M) = RoundNum((Eisf(M, 0, 0) + Eisf(M, 0, 1)) * (1000000 / (Posost(0) + Posost(1))), 0)
            Next M
        End If

        Dim O1 As Integer = Eisf(0, 0, 0) + Eisf(0, 0, 1) + Eisf(10, 0, 0) + Eisf(10, 0, 1)


        ' Categories 0 and 6 to 10 draw their contributions from the pool O1, in index order.
        ' Categories 1 to 5 keep their own contributions, which O1 does not hold (1 is Kapod 8's
        ' back pay), and are skipped. When a category's base would cost more than what is left,
        ' its base is cut to what the pool covers and the loop stops.
        For M = 0 To 10
            If Apods(M) Then
                If M Then
                    If M < 6 Then GoTo NxM_WrtTEAYFE
                End If
                ' Example: a base of 5000 at rates summing to 150000 costs 750. If only 600 is
                ' left in O1, the base becomes 600 * 1000000 / 150000 = 4000, and both
                ' contributions are recomputed from it.
                If CDbl(Apods(M)) * (Posost(0) + Posost(1)) / 1000000 > O1 Then
                    Apods(M) = RoundNum(O1 * (1000000 / (Posost(0) + Posost(1))), 0)
                    Eisf(M, 0, 0) = RoundNum(Apods(M) * (Posost(0) / 1000000), 0)
                    Eisf(M, 0, 1) = RoundNum(Apods(M) * (Posost(1) / 1000000), 0)
                    Exit For
                Else
                    Eisf(M, 0, 0) = RoundNum(Apods(M) * (Posost(0) / 1000000), 0)
                    Eisf(M, 0, 1) = RoundNum(Apods(M) * (Posost(1) / 1000000), 0)
                    O1 = O1 - Eisf(M, 0, 0) - Eisf(M, 0, 1)
                End If
            End If
NxM_WrtTEAYFE:
        Next M

        ' Only side 0 is split. Part 1 takes a fixed fraction and part 0 keeps the rest, e.g. 825
        ' with Barea set moves 400 to part 1 and leaves 425. Side 1 of part 1 is not touched here.
        If Barea Then
            For M = 0 To 10
                Eisf(M, 1, 0) = RoundNum(Eisf(M, 0, 0) * 4 / 8.25, 0)
                Eisf(M, 0, 0) = Eisf(M, 0, 0) - Eisf(M, 1, 0)
            Next M
        ElseIf Prtkin.IorioAsf = 1 Then
            For M = 0 To 10
                Eisf(M, 1, 0) = RoundNum(Eisf(M, 0, 0) * 2 / 6, 0)
                Eisf(M, 0, 0) = Eisf(M, 0, 0) - Eisf(M, 1, 0)
            Next M
        Else
            For M = 0 To 10
                Eisf(M, 1, 0) = RoundNum(Eisf(M, 0, 0) * 4 / 7, 0)
                Eisf(M, 0, 0) = Eisf(M, 0, 0) - Eisf(M, 1, 0)
            Next M
        End If


        Lin = ""


        ' Each category and part with a nonzero contribution sum yields one line. The line holds
        ' "1", the company code, nine zeros, the nine-digit code, the year text and a two-digit
        ' month. A category code and the part digit come next.
        For M = 0 To 10
            For K = 0 To 1
                If Eisf(M, K, 0) + Eisf(M, K, 1) Then
                    Lin = "1" + CarMhtr + "000000000" + EarMhtr
                    Lin = Lin + Etos.Text
                    Lin = Lin & IIf(Val(Mon(0).Text) <= 9, "0" & Val(Mon(0).Text), CStr(Val(Mon(0).Text)))
                    Select Case M
                        Case 0 : Lin = Lin & "01"
                        ' Category 1 is coded 02 when it carries a base and 19 when it does not.
                        Case 1 : If Apods(M) Then Lin = Lin & "02" Else Lin = Lin & "19"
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
                    Lin = Lin & CStr(K + 1)
                    If M = 1 Then
                        ' Category 1 carries a back-pay period: start year, two-digit month and
                        ' day 01, then end year, two-digit month and that month's last day from
                        ' GetMaxMonthDay. All other categories fill the same 16 columns with
                        ' zeros.
                        Lin = Lin & CStr(Prtkin.KanEt(0)) & IIf(Prtkin.KanMon(0) <= 9, "0" & Prtkin.KanMon(0), Prtkin.KanMon(0)) & "01"
                        Lin = Lin & CStr(Prtkin.KanEt(1)) & IIf(Prtkin.KanMon(1) <= 9, "0" & Prtkin.KanMon(1), Prtkin.KanMon(1)) & CStr(GetMaxMonthDay(Prtkin.KanEt(1), Prtkin.KanMon(1)))
                    Else
                        Lin = Lin + New String("0", 16)
                    End If
                    Lin = Lin & Microsoft.VisualBasic.Right(RstRslt.Fields(RstRslt.Fields.Count - 2).Value, 2)
                    Lin = Lin & CStr(Barea + 1)
                    ' Each numeric field is formatted without separators and left-padded with
                    ' zeros to its width, e.g. 5 days becomes "005".
                    Wstr = Format(Days(M), "##0")
                    If Len(Wstr) < 3 Then Wstr = New String("0", 3 - Len(Wstr)) & Wstr
                    Lin = Lin + Wstr
                    Wstr = Format(Apods(M), "########0")
                    If Len(Wstr) < 9 Then Wstr = New String("0", 9 - Len(Wstr)) & Wstr
                    Lin = Lin + Wstr
                    Wstr = Format(Eisf(M, K, 0), "########0")
                    If Len(Wstr) < 8 Then Wstr = New String("0", 8 - Len(Wstr)) & Wstr
                    Lin = Lin + Wstr
                    Wstr = Format(Eisf(M, K, 1), "########0")
                    If Len(Wstr) < 8 Then Wstr = New String("0", 8 - Len(Wstr)) & Wstr
                    Lin = Lin + Wstr
                    Lin = Lin + "000000000000000000000000000000000000000000000000000000000000000000000000"
                    If Prtkin.IorioAsf = 1 Then
                        Lin = Lin + "0"
                    Else
                        Lin = Lin + "1"
                    End If
                    Lin = Lin + New String("0", 9)


                    ' The last two text fields are padded with spaces to 30 and 20 characters.
                    Lin = Lin & RstRslt.Fields(RstRslt.Fields.Count - 5).Value & New String(" ", 30 - Len(RstRslt.Fields(RstRslt.Fields.Count - 5).Value))
                    Lin = Lin & RstRslt.Fields(RstRslt.Fields.Count - 4).Value & New String(" ", 20 - Len(RstRslt.Fields(RstRslt.Fields.Count - 4).Value))

                    ' File number 1 must already be open for output.
                    PrintLine(1, Lin)
                End If
            Next K
        Next M


        ' The company totals are not reset here; Transfer_WrtTEAYFE clears them after writing the
        ' totals.
        For M = 0 To 10
            Sdays = Sdays + Days(M)
            Sapods = Sapods + Apods(M)
            Seisf(0, 0) = Seisf(0, 0) + Eisf(M, 0, 0)
            Seisf(0, 1) = Seisf(0, 1) + Eisf(M, 0, 1)
            Seisf(1, 0) = Seisf(1, 0) + Eisf(M, 1, 0)
            Seisf(1, 1) = Seisf(1, 1) + Eisf(M, 1, 1)
        Next M

        ' Clearing stops this employee's amounts from carrying into the next employee's lines.
        For M = 0 To 10
            Days(M) = 0
            Apods(M) = 0
            Eisf(M, 0, 0) = 0
            Eisf(M, 0, 1) = 0
            Eisf(M, 1, 0) = 0
            Eisf(M, 1, 1) = 0

        Next M
        RstRslt.MoveNext()

    End Sub

    ''' <summary>
    ''' Writes the two company total lines, one per part (M = 0 and 1), with the same prefix layout
    ''' as the detail lines. The caller's M is changed because it is passed by reference.
    ''' </summary>
    Private Sub WrtSums_WrtTEAYFE(ByRef CarMhtr As String, ByRef Sdays As Integer, ByRef Sapods As Integer, ByRef Seisf(,) As Integer, ByRef M As Byte, ByRef Oapod As Short)
        For M = 0 To 1
            Lin = "2" & CarMhtr + "000000000"
            Lin = Lin + Etos.Text
            Lin = Lin & IIf(Val(Mon(0).Text) <= 9, "0" & Val(Mon(0).Text), CStr(Val(Mon(0).Text)))

            ' Oapod picks the category code. Values other than 0, 1, 2, 3, 6 and 8 add no code,
            ' which shortens the line by two characters.
            Select Case Oapod
                Case 0 : Lin = Lin & "01"
                Case 1 : Lin = Lin & "04"
                Case 2 : Lin = Lin & "03"
                Case 3 : Lin = Lin & "05"
                Case 6 : Lin = Lin & "15"
                Case 8 : Lin = Lin & "02"
            End Select

            Lin = Lin & CStr(M + 1)
            Wstr = Format(Sdays, "#####0")
            If Len(Wstr) < 6 Then Wstr = New String("0", 6 - Len(Wstr)) & Wstr
            Lin = Lin + Wstr
            Wstr = Format(Sapods, "##########0")
            If Len(Wstr) < 11 Then Wstr = New String("0", 11 - Len(Wstr)) & Wstr
            Lin = Lin + Wstr
            Wstr = Format(Seisf(M, 0), "#########0")
            If Len(Wstr) < 10 Then Wstr = New String("0", 10 - Len(Wstr)) & Wstr
            Lin = Lin + Wstr
            Wstr = Format(Seisf(M, 1), "#########0")
            If Len(Wstr) < 10 Then Wstr = New String("0", 10 - Len(Wstr)) & Wstr
            Lin = Lin + Wstr

            Lin = Lin + "000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000"

            ' Sdate is written as an eight-digit yyyyMMdd value, then 53 spaces.
            Lin = Lin + Format(Sdate, "yyyyMMdd") + New String(" ", 53)

            PrintLine(1, Lin)
        Next M

    End Sub

    Private Sub Transfer_WrtTEAYFE(ByRef Sdays As Integer, ByRef Sapods As Integer, ByRef Seisf(,) As Integer, ByRef ComFnd As Boolean, ByRef M As Byte, ByRef Oapod As Short, ByRef CarMhtr As String)
        ' A company that summed nothing has its file closed and deleted. Otherwise the totals are
        ' written before file 1 is closed and the sums are cleared for the next company.
        If Not ComFnd Then FileClose(1) : Kill(FlExtName) : Exit Sub
        WrtSums_WrtTEAYFE(CarMhtr, Sdays, Sapods, Seisf, M, Oapod)

        FileClose(1)
        ComFnd = False
        ' Message 43 is raised only after the company's file is complete and closed.
        ErrMess(43, "", "", 0)

        Sdays = 0
        Sapods = 0
        Seisf(0, 0) = 0
        Seisf(0, 1) = 0
        Seisf(1, 0) = 0
        Seisf(1, 1) = 0

    End Sub

    ''' <summary>
    ''' Drives the export. Each company gets its own file, and the per-employee and per-company
    ''' flushes rely on the query's sort order.
    ''' </summary>
    Private Sub WrtOldTEAPEP()

        Dim Prtkin As Kinrec
        Dim Posost(1) As Integer
        Dim K As Byte
        Dim EarMhtr As String
        Dim M As Byte
        Dim Days(9) As Short
        Dim Apods(9, 1) As Integer
        Dim Eisf(9, 1) As Integer
        Dim RstRslt As New ADODB.Recordset
        Dim Xtam(99) As String
        Dim Xepit(99) As String
        Dim [XOr](99) As Byte
        Dim Etam(99) As Integer
        Dim Lcode As String
        Dim Lypo As Byte
        Dim Wepon As String
        Dim ComFnd As Boolean
        Dim RowFnd As Boolean

        Prtkin.Initialize()

        FlExtName = "C:\TEAPEP"
        Lcode = ""
        Wepon = ""
        ComFnd = False
        RowFnd = False

        For I = 0 To 9
            Days(I) = 0
            Apods(I, 0) = 0
            Apods(I, 1) = 0
            Eisf(I, 0) = 0
            Eisf(I, 1) = 0

        Next I
        ' GetTameia fills the 100 fund codes in Xtam that are matched against the employee's fund
        ' slots below.
        GetTameia(Xtam, Xepit, [XOr], Etam)

        Sql = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod,Ergaz.Eepon,Ergaz.Eonoma,Ergaz.EariMhtr,Ergaz.Ekathg,Company.Camt " & _
        "From (Kins Inner Join Ergaz On Ergaz.Ccode=Kins.Ccode And Ergaz.Ecode=Kins.Ecode) Inner Join Company On Company.Ccode=Kins.Ccode " & _
        "Where Kins.OthPrg=0 And Kins.Kapod In (0,1,2,3,6,8) And Kins.Ketos=" & CStr(Val(Etos.Text)) & " And Kins.Kmonth=" & CStr(Val(Mon(0).Text))

        ' An empty SqlComp means the filters are built from the C, Y and E bound arrays; otherwise
        ' SqlComp is appended as it stands. Single quotes are doubled so the values stay inside
        ' their SQL literals.
        If SqlComp = "" Then
            If Trim(C(0)) <> "" Or Trim(C(1)) <> "" Or Trim(C(2)) <> "" Then
                Sql = Sql & " And Kins.Ccode>='" & Replace(C(0), "'", "''") & "' And Kins.Ccode<='" & Replace(C(1), "'", "''") & "'"
                ' A pattern filter is added only when the pattern box is not all ten asterisks.
                If Ccode(2).Text <> New String("*", 10) Then Sql = Sql & " And Kins.Ccode Like '" & Replace(C(2), "'", "''") & "'"
                ' The Kypo filter sits inside the company test, so it applies only when some
                ' company bound is set.
                If Trim(Y(0)) <> "" Or Trim(Y(1)) <> "" Or Trim(Y(2)) <> "" Then
                    Sql = Sql & " And Kins.Kypo>='" & Replace(Y(0), "'", "''") & "' And Kins.Kypo<='" & Replace(Y(1), "'", "''") & "'"
                    If Ycode(2).Text <> New String("*", 4) Then Sql = Sql & " And Kins.Kypo Like '" & Replace(Y(2), "'", "''") & "'"
                End If
            End If

            ' And binds tighter than Or, so the test is E(0) nonblank, or E(1) nonblank, or E(2)
            ' nonblank and not ten asterisks.
            If Trim(E(0)) <> "" Or Trim(E(1)) <> "" Or Trim(E(2)) <> "" And E(2) <> New String("*", 10) Then
                Sql = Sql & " And Kins.Ecode>='" & Replace(E(0), "'", "''") & "' And Kins.Ecode<='" & Replace(E(1), "'", "''") & "'"
                If Ecode(2).Text <> New String("*", 10) Then Sql = Sql & " And Kins.Ecode Like '" & Replace(E(2), "'", "''") & "'"
            End If
        Else
            Sql = Sql & SqlComp
        End If

        ' Index 9 keeps every Kapod the query allows; any other index restricts Kapod to that
        ' index value.
        If Apod.SelectedIndex <> 9 Then Sql = Sql & " And Kapod=" & CStr(Apod.SelectedIndex)
        ' The sort by company, then Kapod, then employee is what makes the change checks below see
        ' each group as one run.
        Sql = Sql & " Order By Kins.Ccode,Kins.Kapod,Kins.Ecode"
        RstRslt.Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)

        If RstRslt.RecordCount > 0 Then
            RstRslt.MoveFirst()
            Do
                ' Wepon is empty only before the first row, so no flush happens then.
                If Wepon <> "" And (Wepon <> RstRslt.Fields(1).Value Or Lcode <> RstRslt.Fields(0).Value) Then WrtOne_WrtOldTEAPEP(Posost, Prtkin, RstRslt, EarMhtr, Days, Apods, Eisf, M)
                ' A new file opens on the first row and at every change of company. The previous
                ' company's file is deleted when no row was written to it.
                If Lcode = "" Or Lcode <> RstRslt.Fields(0).Value Then
                    If RowFnd Then
                        Transfer_WrtOldTEAPEP(RowFnd)
                    ElseIf Lcode <> "" Then
                        FileClose(1) : Kill(FlExtName)
                    End If
                    ' When GetFile fails, control jumps straight to the recordset cleanup.
                    If Not GetFile(RstRslt.Fields(0).Value, "") Then GoTo OutOfHere
                    FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)
                End If
                Lcode = RstRslt.Fields(0).Value
                Wepon = RstRslt.Fields(1).Value
                Prtkin.Ccode = RstRslt.Fields(0).Value
                Prtkin.Ecode = RstRslt.Fields(1).Value
                Prtkin.Ketos = RstRslt.Fields(2).Value
                Prtkin.Kmonth = RstRslt.Fields(3).Value
                Prtkin.Kapod = RstRslt.Fields(4).Value
                ' LoadKinKin fills the Prtkin fields that the slot loop and SumOne_WrtOldTEAPEP
                ' read.
                LoadKinKin(Prtkin, False, True, True, False, False, False, False, False)

                For I = 0 To 11
                    For Lypo = 0 To 99
                        If Prtkin.KtamCod(I) = Xtam(Lypo) And Trim(Prtkin.KtamCod(I)) <> "" And (Prtkin.KergazAx(I, 0) + Prtkin.KergodAx(I, 0) + Prtkin.KergazAx(I, 1) + Prtkin.KergodAx(I, 1)) <> 0 Then
                            SumOne_WrtOldTEAPEP(ComFnd, RowFnd, Posost, Prtkin, RstRslt, EarMhtr, K, Days, Apods, M, Eisf)
                        End If
                    Next Lypo
                Next I
                RstRslt.MoveNext()
            Loop Until RstRslt.EOF = True
            ' The last employee and company have no following row to trigger their flush, so they
            ' are flushed here.
            If RowFnd Then
                WrtOne_WrtOldTEAPEP(Posost, Prtkin, RstRslt, EarMhtr, Days, Apods, Eisf, M)
                Transfer_WrtOldTEAPEP(RowFnd)
            Else
                FileClose(1)
                Kill(FlExtName)
            End If
        End If

        ' When no row matched any fund, file 1 is closed and message 18 is shown.
        If ComFnd = False Then
            FileClose(1)
            ErrMess(18, "", "", 0)
        End If

' Cleanup runs on both the normal path and the GetFile failure jump.
OutOfHere:
        RstRslt.Close()
        RstRslt = Nothing
        On Error GoTo 0

    End Sub

    Private Sub SumOne_WrtOldTEAPEP(ByRef RowFnd As Boolean, ByRef ComFnd As Boolean, ByRef Posost() As Integer, ByRef Prtkin As Kinrec, ByRef RstRslt As ADODB.Recordset, ByRef EarMhtr As String, ByRef K As Byte, ByRef Days() As Short, ByRef Apods(,) As Integer, ByRef M As Byte, ByRef Eisf(,) As Integer)

        RowFnd = True
        ComFnd = True
        Posost(0) = Prtkin.Kposost(I, 0)
        Posost(1) = Prtkin.Kposost(I, 1)
        ' The nine-digit code comes from a ten-character slice of the third-to-last field at
        ' offset I*10+1, trimmed and zero-padded. For example, slot 2 reads characters 21 to 29.
        EarMhtr = New String("0", 9 - Len(Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, I * 10 + 1, 9)))) & Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, I * 10 + 1, 9))
        ' Kapod picks the row K: 0 and 6 go to 0, 8 to 1, 2 to 2, 1 to 3 and 3 to 4. Any other
        ' value leaves K as it was.
        Select Case Prtkin.Kapod
            Case 0, 6 : K = 0
            Case 1 : K = 3
            Case 2 : K = 2
            Case 3 : K = 4
            Case 8 : K = 1
        End Select

        If Prtkin.Kapod <> 8 Then
            ' Days are counted only for row 0.
            If K = 0 Then Days(K) = Days(K) + Prtkin.Kdays
            Apods(K, 0) = Apods(K, 0) + Prtkin.Kmisthos + Prtkin.KprosDoro + Prtkin.Kaxia3 + Prtkin.Kepidoma
            For M = 0 To 28
                ' A sub-amount is added unless its marker in Kstype, read from the second
                ' character on, equals the excluded letter.
                If Mid(Prtkin.Kstype, M + 2, 1) <> "Α" Then Apods(K, 0) = Apods(K, 0) + Prtkin.Ksposo(M, 0) + Prtkin.Ksposo(M, 1)
                ' The first 12 Kaxia values always go to row 7. The first 5 KepidAxia values go to
                ' row K when KepTakt is 1 and to row 9 otherwise.
                If M <= 11 Then Apods(7, 0) = Apods(7, 0) + Prtkin.Kaxia(M)
                If M <= 4 Then
                    If Prtkin.KepTakt(M) = 1 Then
                        Apods(K, 0) = Apods(K, 0) + Prtkin.KepidAxia(M)
                    Else
                        Apods(9, 0) = Apods(9, 0) + Prtkin.KepidAxia(M)
                    End If
                End If
            Next M
            ' Kprim always goes to row 6 and Kisol to row 8, whatever K is.
            Apods(6, 0) = Apods(6, 0) + Prtkin.Kprim
            Apods(8, 0) = Apods(8, 0) + Prtkin.Kisol
            Eisf(K, 0) = Eisf(K, 0) + Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)
            Eisf(K, 1) = Eisf(K, 1) + Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)
        Else
            ' For Kapod 8 the values are assigned rather than added, so a later matching slot
            ' replaces an earlier one. Only the first half of each contribution pair is used.
            Apods(K, 0) = Prtkin.Kanadrom - Prtkin.KanNoEisf
            Eisf(K, 0) = Prtkin.KergazAx(I, 0)
            Eisf(K, 1) = Prtkin.KergodAx(I, 0)
        End If

    End Sub

#End Region

End Class
