' Exports contribution rows for one year and month to text files, one file per company, grouped by
' employee. WrtOldTSMEDE builds and runs a query over Kins joined to Ergaz and Company, sorted by
' company and then employee. It walks the rows and detects breaks, calling WrtOne_WrtOldTSMEDE
' when the employee changes, and WrtSums_WrtOldTSMEDE followed by Transfer_WrtOldTSMEDE when the
' company changes. Each qualifying row is loaded into a Kinrec, and SumOne_WrtOldTSMEDE adds each
' matching slot into the per-category totals. Those totals live in arrays owned by the caller and
' passed ByRef.
Imports ADODB
Partial Public Class PrtTam
    Inherits System.Windows.Forms.Form

    Private Sub WrtOldTSMEDE()

        ' The static cursor is needed so that RecordCount below gives a real count rather than -1.
        Dim RstRslt As New ADODB.Recordset
        Dim ArrTam(99) As String
        Dim ArrEid(99) As String
        Dim ArrAdS(99) As Byte
        Dim ArrPos(99) As Integer
        Dim P As Integer
        Dim Ctk As Integer
        Dim Cpwd As String
        Dim Conp As String
        Dim Cont As String
        Dim RowFnd As Boolean
        Dim ComFnd As Boolean
        Dim ArMhtrErg As String
        Dim CompLine As Byte
        Dim K As Byte
        Dim J As Byte
        ' KtamAp(category) holds Sapod totals, and KapodEis(category, KtamEpik, column) holds sums
        ' where column 0 takes KergazAx and column 1 takes KergodAx. Category runs 0 to 4, as
        ' mapped in SumOne_WrtOldTSMEDE.
        Dim KtamAp(4) As Integer
        Dim KtamPo(4, 1) As Integer
        Dim KapodEis(4, 4, 1) As Integer
        Dim Added As Boolean
        Dim Prtkin As Lbprog.Kinrec

        Prtkin.Initialize()
        On Error GoTo ErrHnle
        Cont = ""
        Conp = ""
        RowFnd = False
        ComFnd = False
        Ctk = 0
        For I = 0 To 4
            KtamAp(I) = 0
            For J = 0 To 4
                KapodEis(I, J, 0) = 0
                KapodEis(I, J, 1) = 0
            Next
            KtamPo(I, 0) = 0
            KtamPo(I, 1) = 0
        Next
        ' Fills four parallel 100-entry arrays; only ArrTam is read here, as the list of fund
        ' codes a Kinrec slot must match.
        Call GetTameia(ArrTam, ArrEid, ArrAdS, ArrPos)
        Sql = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod,Ergaz.Eepon,Ergaz.Eonoma," & _
              "Ergaz.EonomPat,Ergaz.EariMhtr,Company.Cepon,Company.Codos,Company.Cpolh,Company.Ctk," & _
              "Company.Camt From (Kins Inner Join Ergaz On Ergaz.Ccode=Kins.Ccode And Ergaz.Ecode=Kins.Ecode) " & _
              "Inner Join Company On Company.Ccode=Kins.Ccode Where Kins.OthPrg=0 And Kins.Kapod In (0,1,2,3,6,8) " & _
              "And Kins.Ketos=" & Val(Me.Etos.Text) & " And Kins.Kmonth=" & Val(Me.Mon(0).Text)

        ' A non-empty SqlComp replaces every company, Kypo and employee range filter below.
        If SqlComp = "" Then
            If Trim(C(0)) <> "" Or Trim(C(1)) <> "" Or Trim(C(2)) <> "" Then
                ' Single quotes are doubled so the codes stay inside the SQL string literals.
                Sql = Sql & " And Kins.Ccode>='" & Replace(C(0), "'", "''") & "' And Kins.Ccode<='" & Replace(C(1), "'", "''") & "'"
                ' Ten asterisks in the pattern box mean "any", so no Like clause is added.
                If Me.Ccode(2).Text <> New String("*", 10) Then
                    Sql = Sql & " And Kins.Ccode Like '" & Replace(C(2), "'", "''") & "'"
                End If
                ' The Kypo range is only applied when the company range block is active.
                If Trim(Y(0)) <> "" Or Trim(Y(1)) <> "" Or Trim(Y(2)) <> "" Then
                    Sql = Sql & " And Kins.Kypo>='" & Replace(Y(0), "'", "''") & "' And Kins.Kypo<='" & Replace(Y(1), "'", "''") & "'"
                    If Me.Ycode(2).Text <> New String("*", 4) Then
                        Sql = Sql & " And Kins.Kypo Like '" & Replace(Y(2), "'", "''") & "'"
                    End If
                End If
            End If
            If Trim(E(0)) <> "" Or Trim(E(1)) <> "" Or Trim(E(2)) <> "" And E(2) <> New String("*", 10) Then
                Sql = Sql & " And Kins.Ecode>='" & Replace(E(0), "'", "''") & "' And Kins.Ecode<='" & Replace(E(1), "'", "''") & "'"
                If Me.Ecode(2).Text <> New String("*", 10) Then
                    Sql = Sql & " And Kins.Ecode Like '" & Replace(E(2), "'", "''") & "'"
                End If
            End If
        Else
            Sql = Sql & SqlComp
        End If
        ' The selected index is used directly as the Kapod value, so index 0 means all of
        ' 0,1,2,3,6,8.
        If Me.Apod.SelectedIndex <> 0 Then Sql = Sql & " And Kapod=" & Me.Apod.SelectedIndex
        ' This ordering groups rows by company and then employee, which the break tests in the
        ' loop depend on.
        Sql = Sql & " Order By Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod"
        RstRslt.Open(Sql, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)

        With RstRslt
            If .RecordCount > 0 Then
                .MoveFirst()
                Do
                    ' An employee break compares Ecode and Ccode.
                    If Cont <> "" And (Cont <> .Fields(1).Value Or Conp <> .Fields(0).Value) Then
                        Call WrtOne_WrtOldTSMEDE( _
                                       ArMhtrErg, _
                                       KtamAp, _
                                       KapodEis, _
                                       RstRslt, _
                                       CompLine, _
                                       K, _
                                       Prtkin, _
                                       P, _
                                       Ctk, _
                                       KtamPo, _
                                       Cpwd, _
                                       J)
                    End If
                    ' A new file starts for the first row and at every change of company.
                    If Conp = "" Or Conp <> .Fields(0).Value Then
                        ' For the first company there is nothing yet to total or transfer, so the
                        ' sums and transfer run only when a previous company exists.
                        If Conp <> "" Then
                            Call WrtSums_WrtOldTSMEDE( _
                                            P, _
                                            Ctk, _
                                            RstRslt, _
                                            KtamPo, _
                                            K, _
                                            Cpwd)
                            Call Transfer_WrtOldTSMEDE(ComFnd)
                        End If
                        For K = 0 To 9
                            ' The last field is Company.Camt, read as ten 24-character slots. For
                            ' K=1, chars 25-28 are compared with EidTam and chars 29-35 give the
                            ' value.
                            If Me.EidTam.Text = Mid(.Fields(.Fields.Count - 1).Value, K * 24 + 1, 4) Then
                                Cpwd = Trim(Mid(.Fields(.Fields.Count - 1).Value, K * 24 + 5, 7))
                                ' Left-pads to seven digits, so "1234" becomes "0001234".
                                Cpwd = New String("0", 7 - Len(Cpwd)) + Cpwd
                                Exit For
                            End If
                        Next K
                        ' The name is built from the last two characters of Eidop and Etos.
                        FlExtName = "C:\Tsmede" & Microsoft.VisualBasic.Right(Me.Eidop.Text, 2) & Microsoft.VisualBasic.Right(Me.Etos.Text, 2) & ".Txt"
                        If Not GetFile(.Fields(0).Value, "") Then
                            ' Abandoning here still closes the recordset at ExitHere.
                            GoTo ExitHere
                        End If
                        ' File number 1 is also closed by the error handler and by the no-rows
                        ' branch.
                        FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)
                    End If
                    Conp = .Fields(0).Value
                    Cont = .Fields(1).Value

                    Prtkin.Ccode = .Fields(0).Value
                    Prtkin.Ecode = .Fields(1).Value
                    Prtkin.Ketos = .Fields(2).Value
                    Prtkin.Kmonth = .Fields(3).Value
                    Prtkin.Kapod = .Fields(4).Value
                    ' Because Apod index N already limits the SQL to Kapod=N, choosing index 2
                    ' admits Kapod 2 rows even in month 12. With index 0, a Kapod 2 row in month
                    ' 12 is skipped.
                    If (Prtkin.Kapod = 0 Or Prtkin.Kapod = 6 Or Prtkin.Kapod = 8) _
                    Or (Prtkin.Kapod = 1 And Prtkin.Kmonth <> 4) Or _
                        Me.Apod.SelectedIndex = 1 Or _
                       (Prtkin.Kapod = 2 And Prtkin.Kmonth <> 12) Or _
                        Me.Apod.SelectedIndex = 2 Or _
                       (Prtkin.Kapod = 3 And Prtkin.Kmonth <> 7) Or _
                        Me.Apod.SelectedIndex = 3 Then
                        Call LoadKinKin(Prtkin, _
                                        False, True, True, True, False, False, False, False)
                        ' Reset per row so that SumOne_WrtOldTSMEDE adds Sapod only once per row,
                        ' even when several slots match.
                        Added = False
                        For I = 0 To 11
                            For J = 0 To 99
                                ' Blank codes and slots whose four amounts sum to zero are
                                ' ignored, so empty ArrTam entries never match.
                                If Prtkin.KtamCod(I) = ArrTam(J) And _
                                    Trim(Prtkin.KtamCod(I)) <> "" And _
                                    Prtkin.KergazAx(I, 0) + Prtkin.KergodAx(I, 0) + Prtkin.KergazAx(I, 1) + Prtkin.KergodAx(I, 1) <> 0 Then
                                    Call SumOne_WrtOldTSMEDE(RowFnd, _
                                                  ComFnd, _
                                                  ArMhtrErg, _
                                                  RstRslt, _
                                                  Prtkin, _
                                                  K, KtamAp, KapodEis, Added)
                                End If
                            Next
                        Next
                    End If
                    .MoveNext()
                Loop Until .EOF
                ' Breaks fire only when a following row differs, so the last employee and the last
                ' company must be flushed after the loop.
                Call WrtOne_WrtOldTSMEDE( _
                              ArMhtrErg, _
                              KtamAp, _
                              KapodEis, _
                              RstRslt, _
                              CompLine, _
                              K, _
                              Prtkin, _
                              P, _
                              Ctk, _
                              KtamPo, _
                              Cpwd, _
                              J)
                Call WrtSums_WrtOldTSMEDE(P, Ctk, RstRslt, KtamPo, K, Cpwd)
                Call Transfer_WrtOldTSMEDE(ComFnd)
            End If
            ' RowFnd is set only by SumOne_WrtOldTSMEDE, so it stays False when no row passed both
            ' the Kapod test and the slot match.
            If Not RowFnd Then
                FileClose(1)
                ErrMess(18, "", "", 0)
            End If
        End With
        GoTo ExitHere
ErrHnle:
        ' Control falls through to ExitHere after the message, so the recordset is closed on
        ' errors too.
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        FileClose(1)
ExitHere:
        If RstRslt.State <> ObjectStateEnum.adStateClosed Then RstRslt.Close()
        RstRslt = Nothing
        On Error GoTo 0

    End Sub

    Private Sub SumOne_WrtOldTSMEDE(ByRef RowFnd As Boolean, _
                                    ByRef ComFnd As Boolean, _
                                    ByRef ArMhtrErg As String, _
                                    ByRef RstRslt As ADODB.Recordset, _
                                    ByRef Prtkin As Lbprog.Kinrec, _
                                    ByRef K As Byte, _
                                    ByRef Apods() As Integer, _
                                    ByRef Eisf(,,) As Integer, _
                                    ByRef Added As Boolean)

        RowFnd = True
        ComFnd = True
        ArMhtrErg = Trim(Mid(RstRslt.Fields(8).Value, I * 10 + 1, 7))
        ArMhtrErg = New String("0", 7 - Len(ArMhtrErg)) + ArMhtrErg
        Select Case Prtkin.Kapod
            Case 0, 6
                K = 0
            Case 1, 2, 3
                K = Prtkin.Kapod
            Case 8
                K = 4
        End Select
        If Not Added Then
            Apods(K) = Apods(K) + Prtkin.Sapod
            Added = True
        End If
        ' KtamEpik(I) must lie in 0 to 4, since that dimension has five entries.
        Eisf(K, Prtkin.KtamEpik(I), 0) = Eisf(K, Prtkin.KtamEpik(I), 0) + Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)
        Eisf(K, Prtkin.KtamEpik(I), 1) = Eisf(K, Prtkin.KtamEpik(I), 1) + Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)


    End Sub
End Class
