' Exports, for the selected year and month, one fixed-format text file per company holding
' employee contributions for the fund in EidTam, read from joined Kins, Ergaz and Company rows
' ordered by company and employee. WrtNew2014TSMEDE makes one pass per payment type (five passes
' when Apod index 9 is selected), resets the per-pass totals and walks the recordset.
' SumOne_WrtNew2014TSMEDE adds each matching fund slot of a row into per-type totals. At each
' employee change the finished employee is written by WrtOne and, if enabled, CalcEpist. At each
' company change the company sums are written and Transfer is called before file number 1 is
' reopened. State is shared through ByRef arrays and through the loop counter I, which SumOne
' reads without receiving it as a parameter.
Imports VB = Microsoft.VisualBasic

Partial Public Class PrtTam
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every path ends at GoOut; a runtime error goes to ErrOut, which shows it, closes file 1 and
    ''' the recordset, and resumes at GoOut.
    ''' </summary>
    Private Sub WrtNew2014TSMEDE()
        Dim Prtkin As New Lbprog.Kinrec
        Dim FsrcRec As New ADODB.Recordset
        Dim Apods As Integer
        Dim KtamAsfKin(99) As String
        Dim KodErgAsf(99) As String
        Dim KodTyp(99) As Byte
        Dim KodAsf(99) As Integer
        Dim KodOld As String
        Dim M As Byte
        Dim K As Byte
        Dim Ia As Byte
        Dim ErgOld As String
        Dim Ncid As String
        Dim Ic As Byte
        Dim Mons As Byte
        Dim Kod As String
        Dim MonOk As Boolean
        Dim RecCnt As Integer
        Dim rt As Integer
        Dim Change As Boolean
        ' Sums, Rows and ApodEpik are indexed first by type bucket 0-4 plus 5. In ApodEpik, last
        ' index 0 collects KergazAx amounts and last index 1 collects KergodAx amounts.
        Dim Sums(5, 2) As Integer
        Dim Rows(5) As Integer
        Dim ApodEpik(5, 5, 1) As Integer
        Dim Eof As Boolean
        Dim Epistr As Boolean
        Dim Tot As Integer
        Dim Perigrafes(4) As Byte
        Dim MonEidPrs As Byte
        Dim Added As Boolean = False
        Call Prtkin.Initialize()
        On Error GoTo ErrOut
        MonEidPrs = 0
        Epistr = False
        ' And binds tighter than Or, so this covers October 2016 onward and any later year;
        ' earlier periods leave Epistr False.
        If Val(Etos.Text) = 2016 And Val(Mon(0).Text) >= 10 Or Val(Etos.Text) > 2016 Then
            ' MonEidPrs becomes the first nonzero Tsmede01 found in Ergaz, or stays 0 when there
            ' is none.
            FsrcRec.Open("Select Top 1 Tsmede01 From Ergaz Where Tsmede01<>0", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            If FsrcRec.RecordCount > 0 Then MonEidPrs = FsrcRec.Fields(0).Value
            FsrcRec.Close()
            If MonEidPrs = Val(Mon(0).Text) Then
                If VB.MsgBox("Οι αθροιστές των επιστροφών της Ειδικής Προσαύξησης θα μηδενιστούν.(" & EidPer.Text & ")" & " Τα επόμενα αρχεία πρέπει να δημιουργηθούν με την σειρά των μηνών.", VB.MsgBoxStyle.YesNo + VB.MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ") = VB.MsgBoxResult.No Then GoTo GoOut
            End If
            ' With no stored month the user chooses whether returns are computed; with one they
            ' always are.
            If MonEidPrs = 0 Then
                Epistr = VB.MsgBox("Να υπολογιστούν οι επιστροφές της ειδικής προσαύξησης;", VB.MsgBoxStyle.YesNo + VB.MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ") = VB.MsgBoxResult.Yes
            Else
                Epistr = True
            End If
        End If
        ' Prost is scaled to an integer, e.g. 0.15 gives 1500; an overflow in CInt lands in
        ' ErrOut.
        Apods = CInt(CDbl(Prost.Text) * 10000)
        ' GetTameia fills the four 100-entry arrays; KtamAsfKin is later matched against each
        ' row's fund codes.
        Call GetTameia(KtamAsfKin, KodErgAsf, KodTyp, KodAsf)
        MonOk = False
        Mons = 0
        ' Mons selects the payment type per pass: 0 means Kapod 0 or 6, 1-3 mean themselves and 4
        ' means 8, the same mapping SumOne uses for its bucket.
        Do
            ErgOld = ""
            KodOld = ""
            Change = False
            RecCnt = 0
            ' The If is always true here; all per-pass totals restart at zero.
            For I = 0 To 5
                If I <= 5 Then
                    Rows(I) = 0
                    For K = 0 To 5
                        ApodEpik(I, K, 0) = 0
                        ApodEpik(I, K, 1) = 0
                    Next
                End If
                Sums(I, 0) = 0
                Sums(I, 1) = 0
                Sums(I, 2) = 0
            Next
            Sql = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod," _
                        & "Ergaz.Eepon,Ergaz.Eonoma,Ergaz.EonomPat,Ergaz.EariMhtr,Ergaz.Eamk,Ergaz.Etsmede,Ergaz.Tsmede01,Ergaz.Tsmede02,Ergaz.Tsmede03,Ergaz.Tsmede04,Ergaz.Tsmede05,Company.Cepon,Company.Codos," _
                        & "Company.Cpolh,Company.Ctk,Company.Camt From " _
                        & "(Kins Inner Join Ergaz On Ergaz.Ccode=Kins.Ccode And Ergaz.Ecode=Kins.Ecode) Inner Join Company On Company.Ccode=Kins.Ccode Where " _
                        & "Kins.OthPrg=0 And Kins.Ketos=" & Val(Etos.Text) & " And Kins.Kmonth=" & Val(Mon(0).Text)
            ' A nonempty SqlComp is appended as is and replaces the range filters; typed values
            ' have quotes doubled.
            If SqlComp = "" Then
                ' The Kypo range is only applied inside the company-filter branch.
                If Trim(C(0)) <> "" Or Trim(C(1)) <> "" Or Trim(C(2)) <> "" Then
                    Sql = Sql & " And Kins.Ccode>=" & "'" & Replace(C(0), "'", "''") & "'" & " And Kins.Ccode<=" & "'" & Replace(C(1), "'", "''") & "'"
                    ' A Like filter is added only when the pattern box is not all asterisks.
                    If Ccode(2).Text <> New String("*", 10) Then Sql = Sql & " And Kins.Ccode Like " & "'" & Replace(C(2), "'", "''") & "'"
                    If Trim(Y(0)) <> "" Or Trim(Y(1)) <> "" Or Trim(Y(2)) <> "" Then
                        Sql = Sql & " And Kins.Kypo>=" & "'" & Replace(Y(0), "'", "''") & "'" & " And Kins.Kypo<=" & "'" & Replace(Y(1), "'", "''") & "'"
                        If Ycode(2).Text <> New String("*", 4) Then Sql = Sql & " And Kins.Kypo Like " & "'" & Replace(Y(2), "'", "''") & "'"
                    End If
                End If
                If Trim(E(0)) <> "" Or Trim(E(1)) <> "" Or Trim(E(2)) <> "" And E(2) <> New String("*", 10) Then
                    Sql = Sql & " And Kins.Ecode>=" & "'" & Replace(E(0), "'", "''") & "'" & " And Kins.Ecode<=" & "'" & Replace(E(1), "'", "''") & "'"
                    If Ecode(2).Text <> New String("*", 10) Then Sql = Sql & " And Kins.Ecode Like " & "'" & Replace(E(2), "'", "''") & "'"
                End If
            Else
                Sql = Sql & SqlComp
            End If
            If Apod.SelectedIndex = 9 Then
                Select Case Mons
                    Case 0
                        Sql = Sql & " And Kins.Kapod In (0,6)"
                    Case 1 To 3
                        Sql = Sql & " And Kins.Kapod=" & Mons
                    Case 4
                        Sql = Sql & " And Kins.Kapod=8"
                End Select
            Else
                Select Case Apod.SelectedIndex
                    Case 0, 6
                        Sql = Sql & " And Kins.Kapod In (0,6)"
                    Case 1 To 3, 8
                        Sql = Sql & " And Kins.Kapod=" & Apod.SelectedIndex
                    Case Else
                        Sql = Sql & " And Kins.Kapod=255"
                End Select
            End If
            ' The ordering is required because boundaries are found by comparing each row with the
            ' previous company and employee.
            Sql = Sql & " Order By Kins.Ccode,Kins.Ecode"
            ' FsrcRec is set to Nothing at the end of each pass, so it is recreated here.
            If FsrcRec Is Nothing Then FsrcRec = New ADODB.Recordset
            FsrcRec.Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            If FsrcRec.RecordCount > 0 Then
                FsrcRec.MoveFirst()
                Do
                    ' On an employee boundary the cursor steps back one row so the writers see the
                    ' finished employee's record. The employee is written only if the totals are
                    ' nonzero, and MoveNext then returns to the current row.
                    If ErgOld <> "" And (ErgOld <> FsrcRec.Fields(1).Value Or KodOld <> FsrcRec.Fields(0).Value) Then
                        If FsrcRec.EOF = True Then
                            FsrcRec.MoveLast()
                        Else
                            FsrcRec.MovePrevious()
                        End If
                        Tot = 0
                        'From here************************
                        For I = 0 To 5
                            For K = 0 To 5
                                Tot = Tot + ApodEpik(I, K, 0) + ApodEpik(I, K, 1)
                            Next
                        Next
                        'Up to here***********************
                        If Tot <> 0 Then
                            Eof = False
                            ' Eof is False while WrtOne runs and True for CalcEpist.
                            WrtOne_WrtNew2014TSMEDE(Ncid, ApodEpik, Rows, M, Eof, FsrcRec, rt, Apods, Sums, Ia, Prtkin, RecCnt, K, Kod)
                            Eof = True
                            If Epistr Then CalcEpist_WrtNew2014TSMEDE(ApodEpik, Rows, Prtkin, KtamAsfKin, FsrcRec, Mons, Perigrafes, K, Ic, rt, Apods, Sums, Ia, Ncid, M, RecCnt, Eof, Tot, Kod)
                        End If
                        FsrcRec.MoveNext()
                    End If
                    ' Before the first row of a company, the previous company's file is finished:
                    ' WrtSums and Transfer run when Change is True; otherwise the file is only
                    ' closed.
                    If KodOld = "" Or KodOld <> FsrcRec.Fields(0).Value Then
                        If KodOld <> "" And Change = True Then
                            Call WrtSums_WrtNew2014TSMEDE(rt, Sums, FsrcRec, RecCnt, Ia, Kod)
                            Call Transfer_WrtNew2014TSMEDE(Change)
                        ElseIf KodOld <> "" Then
                            FileClose(1)
                        End If
                        Ia = 0
                        ' Camt is read as up to ten 24-character slots, each a 4-character fund
                        ' code followed by a 7-character number padded with zeros. For example, at
                        ' Ia=2 the code is at characters 49-52 and the number at 53-59, so "1234"
                        ' becomes "0001234". With no match, Kod keeps its prior value.
                        Do While Ia <= 9
                            If EidTam.Text = Mid(FsrcRec.Fields(FsrcRec.Fields.Count - 1).Value, Ia * 24 + 1, 4) Then
                                Kod = Trim(Mid(FsrcRec.Fields(FsrcRec.Fields.Count - 1).Value, Ia * 24 + 5, 7))
                                Kod = New String("0", 7 - Len(Kod)) & Kod
                                Exit Do
                            End If
                            Ia += 1
                        Loop
                        ' For example, month 3 of 2017 with Kapod 0 gives C:\Tsmede03170.Txt; the
                        ' name carries no company code.
                        FlExtName = "C:\Tsmede" & IIf(Val(Mon(0).Text) <= 9, "0" & Trim(Mon(0).Text), Mon(0).Text) & VB.Right(Etos.Text, 2) & FsrcRec.Fields(4).Value & ".Txt"
                        ' GetFile returning False ends the whole export.
                        If GetFile(FsrcRec.Fields(0).Value, "") = False Then
                            FsrcRec.Close()
                            GoTo GoOut
                        End If
                        FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)
                    End If
                    ' Ncid and Added are cleared per row, so SumOne takes the number and the
                    ' row-level amounts once per row.
                    KodOld = FsrcRec.Fields(0).Value
                    ErgOld = FsrcRec.Fields(1).Value
                    Ncid = ""
                    Added = False
                    ' Tsmede01 to Tsmede05 are kept for CalcEpist.
                    Perigrafes(0) = FsrcRec.Fields(11).Value
                    Perigrafes(1) = FsrcRec.Fields(12).Value
                    Perigrafes(2) = FsrcRec.Fields(13).Value
                    Perigrafes(3) = FsrcRec.Fields(14).Value
                    Perigrafes(4) = FsrcRec.Fields(15).Value
                    Prtkin.Ccode = FsrcRec.Fields(0).Value
                    Prtkin.Ecode = FsrcRec.Fields(1).Value
                    Prtkin.Ketos = FsrcRec.Fields(2).Value
                    Prtkin.Kmonth = FsrcRec.Fields(3).Value
                    Prtkin.Kapod = FsrcRec.Fields(4).Value
                    Call Lbprog.LoadKinKin(Prtkin, False, True, True, True, False, False, False, False)
                    For I = 0 To 11
                        For K = 0 To 99
                            If Prtkin.KtamCod(I) = KtamAsfKin(K) And Trim(Prtkin.KtamCod(I)) <> "" And Prtkin.KergazAx(I, 0) + Prtkin.KergodAx(I, 0) + Prtkin.KergazAx(I, 1) + Prtkin.KergodAx(I, 1) <> 0 Then
                                Call SumOne_WrtNew2014TSMEDE(MonOk, Change, Ncid, FsrcRec, Prtkin, Ia, M, ApodEpik, Rows, Added)
                            End If
                        Next
                    Next
                    FsrcRec.MoveNext()
                Loop Until FsrcRec.EOF
                ' After the last row, the last employee and the last company are flushed the same
                ' way, but only when Change is True.
                If Change = True Then
                    If FsrcRec.EOF Then
                        FsrcRec.MoveLast()
                    Else
                        FsrcRec.MovePrevious()
                    End If
                    Tot = 0
                    'From here************************
                    For I = 0 To 5
                        For K = 0 To 5
                            Tot = Tot + ApodEpik(I, K, 0) + ApodEpik(I, K, 1)
                        Next
                    Next
                    'Up to here***********************
                    If Tot <> 0 Then
                        Eof = False
                        WrtOne_WrtNew2014TSMEDE(Ncid, ApodEpik, Rows, M, Eof, FsrcRec, rt, Apods, Sums, Ia, Prtkin, RecCnt, K, Kod)
                        Eof = True
                        If Epistr Then CalcEpist_WrtNew2014TSMEDE(ApodEpik, Rows, Prtkin, KtamAsfKin, FsrcRec, Mons, Perigrafes, K, Ic, rt, Apods, Sums, Ia, Ncid, M, RecCnt, Eof, Tot, Kod)
                    End If
                    ' MoveNext from the last row leaves the recordset at EOF before WrtSums runs.
                    FsrcRec.MoveNext()
                    Call WrtSums_WrtNew2014TSMEDE(rt, Sums, FsrcRec, RecCnt, Ia, Kod)
                    Call Transfer_WrtNew2014TSMEDE(Change)
                End If
                FileClose(1)
            End If
            FsrcRec.Close()
            FsrcRec = Nothing
            ' Without index 9 a single pass is made.
            If Apod.SelectedIndex <> 9 Then Exit Do Else Mons = Mons + 1
        Loop While Mons <= 4
        ' MonOk is set only by SumOne, so message 18 appears when no fund slot matched in any
        ' pass.
        If MonOk = False Then Call Lbmodule.ErrMess(18, "", "", 0)
        GoTo GoOut
ErrOut:
        VB.MsgBox(Err.Description, VB.MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        ' An error is shown and the export ends, closing the output file and the recordset.
        FileClose(1)
        If FsrcRec IsNot Nothing AndAlso FsrcRec.State <> ADODB.ObjectStateEnum.adStateClosed Then FsrcRec.Close()
        Resume GoOut
GoOut:
        FsrcRec = Nothing
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Called with MonOk, Change, Ncid, Ia as K, Rows as Apods and ApodEpik as Eisf. K is
    ''' overwritten with the bucket for the row's Kapod.
    ''' </summary>
    Private Sub SumOne_WrtNew2014TSMEDE(ByRef RowFnd As Boolean, ByRef ComFnd As Boolean, _
    ByRef ArMhtrErg As String, ByRef RstRslt As ADODB.Recordset, _
    ByRef Prtkin As Lbprog.Kinrec, ByRef K As Byte, ByRef M As Byte, _
    ByRef Eisf(,,) As Integer, ByRef Apods() As Integer, _
    ByRef Added As Boolean)

        RowFnd = True
        ComFnd = True
        If ArMhtrErg = "" Then
            ' The number is taken from EariMhtr at slot I*10+1, 7 characters, padded with leading
            ' zeros.
            ArMhtrErg = Trim(Mid(RstRslt.Fields(8).Value, I * 10 + 1, 7))
            ArMhtrErg = New String("0", 7 - Len(ArMhtrErg)) & ArMhtrErg
        End If
        ' A Kapod outside these cases leaves K as it was passed in.
        Select Case Prtkin.Kapod
            Case 0, 6
                K = 0
            Case 1 To 3
                K = Prtkin.Kapod
            Case 8
                K = 4
        End Select
        ' The row-level pay is added once even when several fund slots match. It is Sapod +
        ' Kepidoma, minus KepidAxia entries whose KepAsf is 0, minus Kprim, which goes to bucket 5
        ' instead. For example, Sapod 1000, Kepidoma 200, KepidAxia(2)=50 with KepAsf(2)=0 and
        ' Kprim 100 add 1050 to bucket K and 100 to bucket 5.
        If Added = False Then
            Added = True
            Apods(K) = Apods(K) + Prtkin.Sapod + Prtkin.Kepidoma
            For M = 0 To 4
                If Prtkin.KepAsf(M) = 0 Then
                    Apods(K) = Apods(K) - Prtkin.KepidAxia(M)
                End If
            Next
            Apods(K) = Apods(K) - Prtkin.Kprim
            Apods(5) = Apods(5) + Prtkin.Kprim
        End If
        ' KtamEpik(I) must be within 0-5 to index Eisf.
        Eisf(K, Prtkin.KtamEpik(I), 0) = Eisf(K, Prtkin.KtamEpik(I), 0) + Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)
        Eisf(K, Prtkin.KtamEpik(I), 1) = Eisf(K, Prtkin.KtamEpik(I), 1) + Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)
        ' Once bucket 5 holds any Kprim, the Y amounts at index Kmonth+Kapod-1 (Kmonth 12 with
        ' Kapod 1 gives 12) move from bucket K to bucket 5, leaving the overall total unchanged.
        If Apods(5) <> 0 Then
            Eisf(K, Prtkin.KtamEpik(I), 0) = Eisf(K, Prtkin.KtamEpik(I), 0) - Prtkin.YergazAx(Prtkin.Kmonth + Prtkin.Kapod - 1, I)
            Eisf(K, Prtkin.KtamEpik(I), 1) = Eisf(K, Prtkin.KtamEpik(I), 1) - Prtkin.YergodAx(Prtkin.Kmonth + Prtkin.Kapod - 1, I)
            Eisf(5, Prtkin.KtamEpik(I), 0) = Eisf(5, Prtkin.KtamEpik(I), 0) + Prtkin.YergazAx(Prtkin.Kmonth + Prtkin.Kapod - 1, I)
            Eisf(5, Prtkin.KtamEpik(I), 1) = Eisf(5, Prtkin.KtamEpik(I), 1) + Prtkin.YergodAx(Prtkin.Kmonth + Prtkin.Kapod - 1, I)
        End If
    End Sub

End Class
