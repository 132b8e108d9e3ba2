Imports ADODB

Partial Public Class PrtTam
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Query text, rebuilt on each run of WrtTAISYT.
    ''' </summary>
    Dim Sql$
    ''' <summary>
    ''' Output line under construction; WrtOne_WrtTAISYT starts it afresh for each line it writes.
    ''' </summary>
    Dim Lin$

    Private Sub WrtTAISYT()
        Dim MyKin As Lbprog.Kinrec, ArMhtrErg$
        Dim K As Byte, J As Byte, M As Byte
        Dim ArMhtrCom$, ApodTyp$
        Dim L As Byte
        ' Ktamieias holds up to 100 fund codes filled by GetTameia; a slot of the pay record is
        ' exported only when its code equals one of them.
        Dim RstRslt As New Recordset, Ktamieias$(99), Katahp$(99)
        Dim PosTam(99) As Byte, KodPos(99) As Integer
        ' Per-bucket arrays indexed 0 to 10: the payment type picks bucket 0, 1, 2, 3, 4 or 10,
        ' KdtAsth days go to bucket 5, and some amounts go to buckets 6, 7 and 8.
        Dim Days(10) As Short, Apods(10) As Integer
        ' Contributions per bucket, per column 0 to 3 and per side 0 or 1; a line is written for
        ' each bucket and column whose two sides do not add up to zero.
        Dim Eisf(10, 3, 1) As Integer
        Dim TotFnd As Boolean, NewKin As Boolean
        Dim AdDays As Integer
        Dim AdApods As Integer
        ' Running totals for the current output file, fed by WrtOne_WrtTAISYT and written by
        ' WrtSums_WrtTAISYT.
        Dim AdEisf(3, 1) As Integer
        Dim Barea As Byte
        Dim Posost(1) As Integer
        Dim Pos(1) As Byte
        ' Company and payment type of the previous row, used to detect where a new file starts;
        ' empty and -1 mean no row has been read yet.
        Dim LastCom As String, LastApod As Short

        MyKin.Initialize()

        On Error GoTo FilErr

        LastCom = ""

        TotFnd = False
        NewKin = False
        LastApod = -1

        For I = 0 To 10
            Days(I) = 0
            Apods(I) = 0
            Eisf(I, 0, 0) = 0
            Eisf(I, 1, 0) = 0
            Eisf(I, 2, 0) = 0
            Eisf(I, 3, 0) = 0
            Eisf(I, 0, 1) = 0
            Eisf(I, 1, 1) = 0
            Eisf(I, 2, 1) = 0
            Eisf(I, 3, 1) = 0
        Next I
        AdDays = 0
        AdApods = 0
        AdEisf(0, 0) = 0
        AdEisf(1, 0) = 0
        AdEisf(2, 0) = 0
        AdEisf(3, 0) = 0
        AdEisf(0, 1) = 0
        AdEisf(1, 1) = 0
        AdEisf(2, 1) = 0
        AdEisf(3, 1) = 0

        GetTameia(Ktamieias, Katahp, PosTam, KodPos)

        ' Reads only rows for the form's year and month, with OthPrg zero and payment type 0, 1,
        ' 2, 3, 6 or 8. Later code reads the last five columns by position from the end (Count - 5
        ' to Count - 1), so this column order must stay as it is.
        Sql = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod," &
              "Ergaz.Ekathg,Ergaz.Eepon,Ergaz.Eonoma,Ergaz.EariMhtr,Company.Camt " &
              "From (Kins Inner Join Ergaz On Ergaz.Ccode=Kins.Ccode And Ergaz.Ecode=Kins.Ecode) " &
              "Inner Join Company On Company.Ccode=Kins.Ccode " &
              "Where Kins.OthPrg=0 And Kins.Kapod In (0,1,2,3,6,8) And Kins.Ketos=" & Val(Etos.Text) &
              " And Kins.Kmonth=" & Val(Mon(0).Text)

        ' When SqlComp is empty the range boxes build the filter; otherwise SqlComp is appended as
        ' it stands. Quotes in box values are doubled before they enter the text.
        If SqlComp = "" Then
            ' The company range, and the Kypo range nested inside it, is added only when some
            ' company box is filled in.
            If Trim(C$(0)) <> "" Or Trim(C$(1)) <> "" Or Trim(C$(2)) <> "" Then
                Sql = Sql & " And Kins.Ccode>='" & Replace(C$(0), "'", "''") & "' And Kins.Ccode<='" & Replace(C$(1), "'", "''") & "'"
                ' A pattern box holding only asterisks (ten for company, four for Kypo) means any
                ' value, so no Like clause is added.
                If Ccode(2).Text <> New String("*", 10) Then
                    Sql = Sql & " And Kins.Ccode Like '" & Replace(C$(2), "'", "''") & "'"
                End If
                If Trim(Y$(0)) <> "" Or Trim(Y$(1)) <> "" Or Trim(Y$(2)) <> "" Then
                    Sql = Sql & " And Kins.Kypo>='" & Replace(Y$(0), "'", "''") & "' And Kins.Kypo<='" & Replace(Y$(1), "'", "''") & "'"
                    If Ycode(2).Text <> New String("*", 4) Then
                        Sql = Sql & " And Kins.Kypo Like '" & Replace(Y$(2), "'", "''") & "'"
                    End If
                End If
            End If
            ' The employee range is added when from or to is filled in, or when the pattern is
            ' neither blank nor ten asterisks.
            If Trim(E$(0)) <> "" Or Trim(E$(1)) <> "" Or (Trim(E$(2)) <> "" And E$(2) <> New String("*", 10)) Then
                Sql = Sql & " And Kins.Ecode>='" & Replace(E$(0), "'", "''") & "' And Kins.Ecode<='" & Replace(E$(1), "'", "''") & "'"
                If Ecode(2).Text <> New String("*", 10) Then
                    Sql = Sql & " And Kins.Ecode Like '" & Replace(E$(2), "'", "''") & "'"
                End If
            End If
        Else
            Sql = Sql & SqlComp
        End If

        ' The selected index doubles as the payment type code; index 9 keeps all types.
        If Apod.SelectedIndex <> 9 Then
            Sql = Sql & " And Kapod=" & Apod.SelectedIndex
        End If

        ' Year and month are fixed by the Where clause, so this order groups rows by company and
        ' then by payment type.
        Sql = Sql & " Order By Kins.Ccode,Kins.Ketos,Kins.Kmonth,Kins.Kapod"

        ' A static cursor gives a real RecordCount for the check below.
        RstRslt.Open(Sql, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)

        If RstRslt.RecordCount > 0 Then
            RstRslt.MoveFirst()

            Do

                ' A new file starts on the first row, when the payment type changes, or when the
                ' company changes. The Order By keeps each company's rows of one payment type
                ' together.
                If (Not LastApod = -1 And LastApod <> RstRslt.Fields(4).Value) Or (LastCom = "" Or LastCom <> RstRslt.Fields(0).Value) Then
                    ' Finishes the previous file before a new one starts; skipped on the first
                    ' row.
                    If LastCom <> "" Then
                        WrtSums_WrtTAISYT(ApodTyp, ArMhtrCom, L, AdDays, AdApods, AdEisf)
                        Transfer_WrtTAISYT(NewKin)
                    End If
                    ' A company with no slot for the fund gets a zero number, not the previous one.
                    ArMhtrCom = New String("0", 9)
                    For K = 0 To 9
                        ' The last field (Camt) holds up to 10 slots of 24 characters. The first 4
                        ' characters of a slot are compared with the fund code, and the next 9 are
                        ' the company's number, zero-padded, e.g. "12345" becomes "000012345".
                        If EidTam.Text = Mid(RstRslt.Fields(RstRslt.Fields.Count - 1).Value, K * 24 + 1, 4) Then
                            ArMhtrCom = Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 1).Value, K * 24 + 5, 9))
                            ArMhtrCom = New String("0", 9 - Len(ArMhtrCom)) & ArMhtrCom
                            Exit For
                        End If
                    Next K
                    ' ApodTyp goes into the file name and into the sums written for this file.
                    FixApodType_WrtTAISYT(RstRslt, ApodTyp)

                    ' The name is C:\K, then the last two characters of the year, the month padded
                    ' to two digits, the payment code and the company number; month 3, code "01"
                    ' and number 000012345 end the name with 0301000012345.
                    FlExtName = "C:\K" & Microsoft.VisualBasic.Right(Etos.Text, 2) &
                                 IIf(Val(Mon(0).Text) <= 9, "0" & Val(Mon(0).Text), Mon(0).Text) &
                                 ApodTyp & Trim(ArMhtrCom)
                    ' When GetFile returns False the run stops: the remaining rows and the final
                    ' sums are skipped, while files finished earlier have already been
                    ' transferred.
                    If GetFile(RstRslt.Fields(0).Value, "") Then
                        FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)
                    Else
                        GoTo FilEnded_WrtTAISYT
                    End If
                End If

                LastCom = RstRslt.Fields(0).Value
                LastApod = RstRslt.Fields(4).Value

                MyKin.Ccode = RstRslt.Fields(0).Value : MyKin.Ecode = RstRslt.Fields(1).Value
                MyKin.Ketos = RstRslt.Fields(2).Value : MyKin.Kmonth = RstRslt.Fields(3).Value
                MyKin.Kapod = RstRslt.Fields(4).Value

                ' Loads the pay record for the five keys set above into MyKin.
                LoadKinKin(MyKin, False, True, True, False, False, False, False, False)

                'Αν ο τυχων μισθος της εργαζομενης εμπιπτει στο προγραμμα συσχετισε την ερδ με αυτον
                For I = 0 To 11
                    For J = 0 To 99
                        ' A slot is taken when its code is nonblank, appears in the fund list, and
                        ' its four contribution amounts are not all zero. Sums are written at once
                        ' for each match because WrtOne_WrtTAISYT clears the arrays afterwards.
                        If MyKin.KtamCod(I) = Ktamieias(J) And
                            Trim(MyKin.KtamCod(I)) <> "" And MyKin.KergazAx(I, 0) + MyKin.KergodAx(I, 0) +
                            MyKin.KergazAx(I, 1) + MyKin.KergodAx(I, 1) <> 0 Then
                            SumOne_WrtTAISYT(TotFnd, NewKin, MyKin, Posost, RstRslt, ArMhtrErg, K, _
                                    Days, Apods, M, Pos, Barea, Eisf)
                            'Εγραψε τις γραμμες του αρχειου
                            WrtOne_WrtTAISYT(MyKin, Posost, ArMhtrErg, Days, Apods, M, Eisf, _
                                    L, Barea, RstRslt, ArMhtrCom, AdDays, AdApods, AdEisf)
                        End If
                    Next J
                Next I

                RstRslt.MoveNext()
            Loop Until RstRslt.EOF
            ' Finishes the last file, which the boundary check inside the loop never reaches.
            WrtSums_WrtTAISYT(ApodTyp, ArMhtrCom, L, AdDays, AdApods, AdEisf)
            Transfer_WrtTAISYT(NewKin)
        End If
        ' No slot matched on any row, so the output channel is closed and message 18 is shown.
        If TotFnd = False Then
            FileClose(1)
            ErrMess(18, "", "", 0)
        End If

        GoTo FilEnded_WrtTAISYT
FilErr:
        ' Resume Next continues with the statement after the one that failed, so the error is
        ' shown and processing goes on.
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        Resume Next
FilEnded_WrtTAISYT:

        ' Reached both at the normal end and when GetFile refuses a file.
        RstRslt.Close() : RstRslt = Nothing

        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Maps the row's payment type to the two-character code used in file names: 0 to 01, 1 to 04,
    ''' 2 to 03, 3 to 05, 6 to 15 and 8 to 02; any other type leaves ApodTyp unchanged.
    ''' </summary>
    Private Sub FixApodType_WrtTAISYT(ByRef RstRslt As Recordset, ByRef ApodTyp$)

        Select Case RstRslt.Fields(4).Value
            Case 0
                ApodTyp = "01"
            Case 1
                ApodTyp = "04"
            Case 2
                ApodTyp = "03"
            Case 3
                ApodTyp = "05"
            Case 6
                ApodTyp = "15"
            Case 8
                ApodTyp = "02"
        End Select

    End Sub
    Private Sub SumOne_WrtTAISYT(ByRef RowFnd As Boolean, ByRef ComFnd As Boolean, ByRef Prtkin As Kinrec, ByRef Posost() As Integer, ByRef RstRslt As Recordset, ByRef ArMhtrErg$, ByRef K As Byte, ByRef Days() As Short, ByRef Apods() As Integer, ByRef M As Byte, ByRef Pos() As Byte, ByRef Barea As Byte, ByRef Eisf(,,) As Integer)
        Dim S%

        RowFnd = True
        ComFnd = True
        Posost(0) = Prtkin.Kposost(I, 0) : Posost(1) = Prtkin.Kposost(I, 1)
        Barea = Prtkin.Kbarea(I)
        ' The second last column holds 10-character slots, one per fund slot; the first 9
        ' characters are the employee's number, zero-padded to 9 like the company number.
        ArMhtrErg = Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 2).Value, I * 10 + 1, 9))
        ArMhtrErg = New String("0", 9 - Len(ArMhtrErg)) & ArMhtrErg

        ' Bucket for the payment type: 0 to 0, 1 to 3, 2 to 2, 3 to 4, 6 to 10 and 8 to 1.
        Select Case Prtkin.Kapod
            Case 0
                K = 0
            Case 1
                K = 3
            Case 2
                K = 2
            Case 3
                K = 4
            Case 6
                K = 10
            Case 8
                K = 1
        End Select

        S% = 0
        If Prtkin.Kapod <> 8 Then
            ' Each of the six KdtAsth values is divided by 10 and rounded separately before
            ' adding; for example, 30 and 20 give 3 + 2 = 5 days.
            S% = RoundNum(Prtkin.KdtAsth(0) / 10, 0) + RoundNum(Prtkin.KdtAsth(1) / 10, 0) +
                 RoundNum(Prtkin.KdtAsth(2) / 10, 0) + RoundNum(Prtkin.KdtAsth(3) / 10, 0) +
                 RoundNum(Prtkin.KdtAsth(4) / 10, 0) + RoundNum(Prtkin.KdtAsth(5) / 10, 0)
            If S% <> 0 Then

                ' These days and their amounts go to bucket 5, and Calc1 is then called with Pos
                ' set to bucket 5 and side 1.
                Days(5) = Days(5) + S%
                Apods(5) = Apods(5) + Prtkin.Kaxia3 + Prtkin.Kepidoma

                For M = 0 To 28
                    ' Items whose type character is "Α" are left out of the earnings; the type
                    ' string is read from its second character onward.
                    If Mid(Prtkin.Kstype, M + 2, 1) <> "Α" Then Apods(5) = Apods(5) + Prtkin.Ksposo(M, 1)
                Next M

                Pos(0) = 5 : Pos(1) = 1
                Calc1_WrtTAISYT(Prtkin, Pos, Eisf)
            End If
            ' Only buckets 0 and 10 carry days, reduced by the days already counted in bucket 5;
            ' for example, 25 days with S% = 5 adds 20.
            If K = 0 Or K = 10 Then Days(K) = Days(K) + Prtkin.Kdays - S%
            Apods(K) = Apods(K) + Prtkin.Kmisthos + Prtkin.KprosDoro
            For M = 0 To 28
                If Mid(Prtkin.Kstype, M + 2, 1) <> "Α" Then Apods(K) = Apods(K) + Prtkin.Ksposo(M, 0)
                ' Kaxia amounts go to bucket 7 whatever the payment type.
                If M < 12 Then Apods(7) = Apods(7) + Prtkin.Kaxia(M)
                If M < 5 Then Apods(K) = Apods(K) + Prtkin.KepidAxia(M)
            Next M

            Apods(6) = Apods(6) + Prtkin.Kprim : Apods(8) = Apods(8) + Prtkin.Kisol

            Pos(0) = K : Pos(1) = 0
            Calc1_WrtTAISYT(Prtkin, Pos, Eisf)

        Else

            ' For type 8, bucket 1 is set rather than added to, using Kanadrom minus KanNoEisf,
            ' and no days are counted.
            Apods(K) = Prtkin.Kanadrom - Prtkin.KanNoEisf

            Pos(0) = K : Pos(1) = 0
            Calc1_WrtTAISYT(Prtkin, Pos, Eisf)

        End If

    End Sub
    ''' <summary>
    ''' Turns the summed buckets into output lines on channel 1, adds them to the file totals, and
    ''' clears the bucket arrays for the next slot.
    ''' </summary>
    Private Sub WrtOne_WrtTAISYT(ByRef Prtkin As Kinrec, ByRef Posost() As Integer, ByRef ArMhtrErg$, ByRef Days() As Short, ByRef Apods() As Integer, ByRef M As Byte, ByRef Eisf(,,) As Integer, ByRef L As Byte, ByRef Barea As Byte, ByRef RstRslt As Recordset, ByRef ArMhtrCom$, ByRef Sdays%, ByRef Sapods%, ByRef Seisf(,) As Integer)
        Dim EisTot As Integer
        Dim MCounted As Boolean

        ' Percentages work as millionths: for buckets 1 to 5 and 10, earnings are rebuilt from
        ' contributions, e.g. 1600 at a combined 160000 gives 1600 × 1000000 / 160000 = 10000.
        ' Skipped when both percentages are zero, which avoids dividing by zero.
        If Posost(0) + Posost(1) <> 0 Then
            For M = 1 To 5
                Apods(M) = RoundNum((Eisf(M, 0, 0) + Eisf(M, 1, 0) + Eisf(M, 2, 0) + Eisf(M, 3, 0) + Eisf(M, 0, 1) + Eisf(M, 1, 1) + Eisf(M, 2, 1) + Eisf(M, 3, 1)) * (1000000 / (Posost(0) + Posost(1))), 0)
            Next M
            Apods(10) = RoundNum((Eisf(10, 0, 0) + Eisf(10, 1, 0) + Eisf(10, 2, 0) + Eisf(10, 3, 0) + Eisf(10, 0, 1) + Eisf(10, 1, 1) + Eisf(10, 2, 1) + Eisf(10, 3, 1)) * (1000000 / (Posost(0) + Posost(1))), 0)
        End If

        ' EisTot is the contribution of bucket 0, and the earnings of buckets 0 and 6 to 9 are
        ' checked against what remains of it in turn.
        EisTot = Eisf(0, 0, 0) + Eisf(0, 1, 0) + Eisf(0, 2, 0) + Eisf(0, 3, 0) + Eisf(0, 0, 1) + Eisf(0, 1, 1) + Eisf(0, 2, 1) + Eisf(0, 3, 1)
        For M = 0 To 9
            If Apods(M) <> 0 And (M = 0 Or M >= 6) Then
                If RoundNum(Apods(M) * ((Posost(0) + Posost(1)) / 1000000), 0) <> EisTot Then
                    If RoundNum(Apods(M) * ((Posost(0) + Posost(1)) / 1000000), 0) > EisTot Then
                        ' Earnings that would produce more than the remaining contribution are cut
                        ' down to match it, their contributions are recalculated, and no further
                        ' bucket is checked.
                        Apods(M) = RoundNum(EisTot * (1000000 / (Posost(0) + Posost(1))), 0)
                        Calc2_WrtTAISYT(Prtkin, Apods, Eisf, M)
                        Exit For
                    Else
                        ' Otherwise the bucket's contributions are recalculated and subtracted
                        ' from the remaining total before the next bucket.
                        Calc2_WrtTAISYT(Prtkin, Apods, Eisf, M)
                        EisTot = EisTot - Eisf(M, 0, 0) - Eisf(M, 1, 0) - Eisf(M, 2, 0) - Eisf(M, 3, 0) - Eisf(M, 0, 1) - Eisf(M, 1, 1) - Eisf(M, 2, 1) - Eisf(M, 3, 1)
                    End If
                End If
            End If
        Next M

        'Φτιαξε γραμμες
        Lin = ""
        For M = 0 To 10
            MCounted = False
            For L = 0 To 3
                If Eisf(M, L, 0) + Eisf(M, L, 1) <> 0 Then
                    ' Each line starts with record type 1, the 9-digit company number, nine zeros,
                    ' the 9-digit employee number, the year text and the two-digit month.
                    Lin = "1" & ArMhtrCom & "000000000" & ArMhtrErg & Etos.Text &
                    IIf(Val(Mon(0).Text) <= 9, "0" & Val(Mon(0).Text), Mon(0).Text)
                    ' Bucket 0 gives 99 or 01 depending on IypalOrom, bucket 1 gives 19 when its
                    ' earnings are zero and 02 otherwise, and the other buckets have fixed codes.
                    Select Case M
                        Case 0
                            If Prtkin.IypalOrom = 3 Then
                                Lin = Lin & "99"
                            Else
                                Lin = Lin & "01"
                            End If
                        Case 1
                            If Apods(M) = 0 Then
                                Lin = Lin & "19"
                            Else
                                Lin = Lin & "02"
                            End If
                        Case 2
                            Lin = Lin & "03"
                        Case 3
                            Lin = Lin & "04"
                        Case 4
                            Lin = Lin & "05"
                        Case 5
                            Lin = Lin & "07"
                        Case 6
                            Lin = Lin & "08"
                        Case 7
                            Lin = Lin & "09"
                        Case 8
                            Lin = Lin & "10"
                        Case 9
                            Lin = Lin & "11"
                        Case 10
                            Lin = Lin & "15"
                    End Select
                    ' Columns 2 and 3 are written as 4 and 3, so the column code is not simply L +
                    ' 1.
                    Select Case L
                        Case 0
                            Lin = Lin & "1"
                        Case 1
                            Lin = Lin & "2"
                        Case 2
                            Lin = Lin & "4"
                        Case 3
                            Lin = Lin & "3"
                    End Select
                    ' Bucket 1 carries a period from the first day of the KanEt(0)/KanMon(0) month
                    ' to the day GetMaxMonthDay returns for the KanEt(1)/KanMon(1) month; other
                    ' buckets fill the same place with 16 zeros.
                    If M = 1 Then
                        Lin = Lin & Prtkin.KanEt(0) &
                        IIf(Prtkin.KanMon(0) <= 9, "0" & Prtkin.KanMon(0), Prtkin.KanMon(0)) & "01" &
                        Prtkin.KanEt(1) &
                        IIf(Prtkin.KanMon(1) <= 9, "0" & Prtkin.KanMon(1), Prtkin.KanMon(1))
                        Wstr = GetMaxMonthDay(Prtkin.KanEt(1), Prtkin.KanMon(1))
                        Lin = Lin & New String("0", 2 - Len(Wstr)) & Wstr
                    Else
                        Lin = Lin & New String("0", 16)
                    End If
                    ' Last two characters of the fifth column from the end (Ekathg), or 00 when it
                    ' is blank.
                    If Trim(RstRslt.Fields(RstRslt.Fields.Count - 5).Value) <> "" Then
                        Lin = Lin & Microsoft.VisualBasic.Right(RstRslt.Fields(RstRslt.Fields.Count - 5).Value, 2)
                    Else
                        Lin = Lin & "00"
                    End If
                    If Barea = 1 Then
                        Lin = Lin & "2"
                    Else
                        Lin = Lin & "1"
                    End If

                    ' Days, earnings and the two contribution sides are zero-padded on the left to
                    ' 3, 9, 8 and 8 characters; longer values are written in full.
                    Wstr = Format(Days(M), "##0")
                    If Len(Wstr) < 3 Then Wstr = New String("0", 3 - Len(Wstr)) & Wstr
                    Lin = Lin & Wstr

                    Wstr = Format(Apods(M), "########0")
                    If Len(Wstr) < 9 Then Wstr = New String("0", 9 - Len(Wstr)) & Wstr
                    Lin = Lin & Wstr

                    Wstr = Format(Eisf(M, L, 0), "########0")
                    If Len(Wstr) < 8 Then Wstr = New String("0", 8 - Len(Wstr)) & Wstr
                    Lin = Lin & Wstr
                    Wstr = Format(Eisf(M, L, 1), "########0")
                    If Len(Wstr) < 8 Then Wstr = New String("0", 8 - Len(Wstr)) & Wstr
                    Lin = Lin & Wstr

                    ' 72 zero filler characters, then a flag that is 1 when IorioAsf is 0, then 9
                    ' more zeros.
                    Lin = Lin & New String("0", 72)
                    If Prtkin.IorioAsf = 0 Then
                        Lin = Lin & "1"
                    Else
                        Lin = Lin & "0"
                    End If
                    Lin = Lin & New String("0", 9)
                    ' The Eepon and Eonoma columns are padded with spaces to 30 and 20 characters.
                    Lin = Lin & RstRslt.Fields(RstRslt.Fields.Count - 4).Value & New String(" ", 30 - Len(RstRslt.Fields(RstRslt.Fields.Count - 4).Value))
                    Lin = Lin & RstRslt.Fields(RstRslt.Fields.Count - 3).Value & New String(" ", 20 - Len(RstRslt.Fields(RstRslt.Fields.Count - 3).Value))
                    PrintLine(1, Lin)
                    ' Days and earnings are added to the totals only with the first line written
                    ' for a bucket, so a bucket is not counted once per column.
                    If Not MCounted Then
                        Sdays = Sdays + Days(M) : Sapods = Sapods + Apods(M)
                        MCounted = True
                    End If
                    ' Contributions are added to the file totals per column on every line written.
                    Seisf(L, 0) = Seisf(L, 0) + Eisf(M, L, 0) : Seisf(L, 1) = Seisf(L, 1) + Eisf(M, L, 1)
                End If
            Next L
        Next M

        'Μηδενισε τους πινακες
        For M = 0 To 10
            ' Clearing here lets the next slot or employee start from zero, since SumOne_WrtTAISYT
            ' adds to the arrays except for bucket 1 on type 8.
            Days(M) = 0 : Apods(M) = 0
            Eisf(M, 0, 0) = 0 : Eisf(M, 1, 0) = 0 : Eisf(M, 2, 0) = 0 : Eisf(M, 3, 0) = 0
            Eisf(M, 0, 1) = 0 : Eisf(M, 1, 1) = 0 : Eisf(M, 2, 1) = 0 : Eisf(M, 3, 1) = 0
        Next M
    End Sub

End Class
