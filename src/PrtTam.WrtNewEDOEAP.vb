' Selects Kins rows joined to their Ergaz and Company rows for the chosen year and month, then
' walks them one Ccode group at a time and, within a group, one Ecode at a time. The first pass
' over a group loads each row into Trec and feeds every matching fund slot to SumOne_WrtNewEDOEAP.
' At each Ecode change and at group end it calls CatKin1 and, when needed, FixSums_WrtNewEDOEAP.
' If SynIdx comes back set, a second pass from a saved bookmark writes the group through WrtFirst,
' WrtOne or WrtOneSyn, and WrtLast. All accumulators and flags are locals handed to every helper,
' so where they are cleared decides which Ecode a total belongs to.
Option Strict Off
Option Explicit On
Partial Public Class PrtTam
  Inherits System.Windows.Forms.Form

  Private Sub WrtNewEDOEAP()
    ' Working record for the current row; Lbprog.LoadKinKin fills its fund codes and amounts from
    ' the key fields copied into it.
    Dim Trec As Lbprog.Kinrec
    Dim Trst As New ADODB.Recordset
    Dim Tmark As Object
    Dim Tamia(99) As String
    Dim TamNam(99) As String
    Dim TamShow(99) As Byte
    Dim TamTyp(99) As Integer
    Dim KevodTam As Byte
    Dim PrepTrec, LastCode, IsxTam, Lbtam As Byte
    Dim STrec, PrepCode, FrstCode As String
    Dim FrstEr, Lindx, KeimIsx, SynIdx As Boolean
    Dim IdxProg, WrttnTam, WrtTam, KsIdx As Integer
    Dim IdxKin, SynCode, SErg, SComp As String
    Dim STotPer(3) As Long
    Dim KatVal(3) As Long
    ' Per-Ecode accumulators with 24 rows and two columns each; they are zeroed whenever Ecode
    ' changes and before the second pass.
    Dim TamSums(23, 1) As Short
    Dim TamKevod(23, 1) As Integer
    Dim TamErgIks(23, 1, 1) As Integer
    Dim ProgArx(3) As Date
    Dim KsV1(2) As Byte
    Dim KsV2(2) As Integer
    Dim KsV3(2) As Integer
    Dim KsV4(2) As Integer
    Dim KsV5(2) As Integer
    Dim KsZ2(2) As Integer
    Dim KsZ3(2) As Integer
    Trec.Initialize()

    On Error GoTo ErrHandler
    IdxKin = ""
    SynCode = ""
    FrstEr = False
    SynIdx = False
    ' FrstTm is a shared field and is set back to True at the start of every run.
    FrstTm = True
    ' Loads up to 100 fund codes in Tamia, with parallel arrays, against which each row's twelve
    ' fund slots are matched below.
    GetTameia(Tamia, TamNam, TamShow, TamTyp)

    ' Lindx is handed to AskDoro_PrtNewEDOEAP and, from here on, widens both the Kapod set and the
    ' extra prior-period rows.
    AskDoro_PrtNewEDOEAP(Lindx)

    ' Builds the Kapod list for the main period. Unchecked with Lindx gives (0,1,2,3,6,8,9,10,11).
    ' Unchecked without Lindx gives (0,1,2,3,6,8,9), except month 4 drops 1 and month 12 drops 2.
    ' Checked gives (9,10,11), or only (9) in month 4 or 12 without Lindx.
    If PrtEidSkop.CheckState = CheckState.Unchecked Then
      STrec = "(0,1,2,3,6,8,9" & IIf(Lindx, ",10,11)", ")")
      If Val(Mon(0).Text) = 4 And Lindx = False Then
        STrec = "(0,2,3,6,8,9)"
      End If
      If Val(Mon(0).Text) = 12 And Lindx = False Then
        STrec = "(0,1,3,6,8,9)"
      End If
    Else
      STrec = "(9,10,11)"
      If Val(Mon(0).Text) = 4 And Lindx = False Then
        STrec = "(9)"
      End If
      If Val(Mon(0).Text) = 12 And Lindx = False Then
        STrec = "(9)"
      End If
    End If

    Sql = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod,Ergaz.EstProg,Ergaz.EendProg," & _
    "Company.CikaCode,Company.CikaPass," & _
    "Ergaz.EeidAsf,Ergaz.Eplhres,Ergaz.Efull,Ergaz.Eafm,Ergaz.EhmGenDt,Ergaz.EonomMht,Ergaz.Eamk," & _
    "Ergaz.Egramgnos+Ergaz.Eyphk,Company.Codos,Company.Cpolh,Company.Ctk,Company.CafmTayf,Company.Camt," & _
    "Company.Yepon,Company.Yonoma,Company.Ypateras,Company.CnomMorf," & _
    "Ergaz.Eepon,Ergaz.Eonoma,Ergaz.EonomPat,Ergaz.EariMhtr,(Select Cline From Codes Where Ccode='01' + Ergaz.Eeidik) As Eidik,Company.Cepon " & _
    "From (Kins Inner Join Ergaz On Ergaz.Ccode=Kins.Ccode And Ergaz.Ecode=Kins.Ecode)" & _
    " Inner Join Company On Company.Ccode=Kins.Ccode" & _
    " Where Kins.OthPrg=0 And ((Kins.Kapod In " & STrec & _
    " And Kins.Ketos=" & Val(Etos.Text) & _
    " And Kins.Kmonth=" & Val(Mon(0).Text) & ")"

    ' With Lindx, also takes earlier rows: in month 1, December of the previous year with Kapod 2
    ' or 11 (only 11 when checked); in month 5, April of the same year with Kapod 1 or 10 (only 10
    ' when checked).
    If Lindx Then
      If PrtEidSkop.CheckState = CheckState.Unchecked Then
        If Val(Mon(0).Text) = 1 Then
          Sql = Sql & " Or (Kins.Ketos=" & Val(Etos.Text) - 1 & " And Kins.Kmonth=12 And Kins.Kapod In (2,11))"
        End If
        If Val(Mon(0).Text) = 5 Then
          Sql = Sql & " Or (Kins.Ketos=" & Val(Etos.Text) & " And Kins.Kmonth=4 And Kins.Kapod In (1,10))"
        End If
      Else
        If Val(Mon(0).Text) = 1 Then
          Sql = Sql & " Or (Kins.Ketos=" & Val(Etos.Text) - 1 & " And Kins.Kmonth=12 And Kins.Kapod In (11))"
        End If
        If Val(Mon(0).Text) = 5 Then
          Sql = Sql & " Or (Kins.Ketos=" & Val(Etos.Text) & " And Kins.Kmonth=4 And Kins.Kapod In (10))"
        End If
      End If
    End If

    Sql = Sql & ")"

    ' A prebuilt SqlComp clause replaces the range fields entirely. Otherwise the C bounds apply,
    ' with single quotes doubled. The Like pattern is added only when the Ccode(2) box is not ten
    ' asterisks. The Kypo range is nested here and is therefore applied only when some company
    ' bound is given.
    If SqlComp = "" Then
      If Trim(C(0)) <> "" Or Trim(C(1)) <> "" Or Trim(C(2)) <> "" Then
        Sql = Sql & " And Kins.Ccode>='" & Replace(C(0), "'", "''") & "' And Kins.Ccode<='" & Replace(C(1), "'", "''") & "'"

        If Ccode(2).Text <> New String("*", 10) Then
          Sql = Sql & " And Kins.Ccode Like '" & Replace(C(2), "'", "''") & "'"
        End If

        If Trim(Y(0)) <> "" Or Trim(Y(1)) <> "" Or Trim(Y(2)) <> "" Then
          Sql = Sql & " And Kins.Kypo>='" & Replace(Y(0), "'", "''") & "' And Kins.Kypo<='" & Replace(Y(1), "'", "''") & "'"
          If Ycode(2).Text <> New String("*", 4) Then
            Sql = Sql & " And Kins.Kypo Like '" & Replace(Y(2), "'", "''") & "'"
          End If
        End If
      End If
    Else
      Sql = Sql & SqlComp
    End If

    ' Same pattern for the Ecode range, with SqlErg taking priority over the E bounds.
    If SqlErg = "" Then
      If Trim(E(0)) <> "" Or Trim(E(1)) <> "" Or Trim(E(2)) <> "" And E(2) <> New String("*", 10) Then
        Sql = Sql & " And Kins.Ecode>='" & Replace(E(0), "'", "''") & "' And Kins.Ecode<='" & Replace(E(1), "'", "''") & "'"
        If Ecode(2).Text <> New String("*", 10) Then
          Sql = Sql & " And Kins.Ecode Like '" & Replace(E(2), "'", "''") & "'"
        End If
      End If
    Else
      Sql = Sql & SqlErg
    End If

    ' Index 9 means no Kapod filter. Indexes 0, 1 and 2 add their paired value, so index 1 yields
    ' " And Kapod In (1,10)". Other indexes filter on that one value.
    If Apod.SelectedIndex <> 9 Then
      Sql = Sql & " And Kapod In (" & Apod.SelectedIndex
    End If

    If Apod.SelectedIndex = 0 Then Sql = Sql & ",9"
    If Apod.SelectedIndex = 1 Then Sql = Sql & ",10"
    If Apod.SelectedIndex = 2 Then Sql = Sql & ",11"

    If Apod.SelectedIndex <> 9 Then
      Sql = Sql & ")"
    End If

    Sql = Sql & " Order By Kins.Ccode,Kins.Ecode"

    ' A static read-only cursor gives a usable RecordCount and supports the bookmarks and
    ' MovePrevious calls needed for the second pass.
    Trst.Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)

    If Trst.RecordCount > 0 Then
      ' Taken once from the first row, CikaCode and CikaPass hold for the whole run.
      WikaCode = Trst.Fields(Trst.Fields.Count - 25).Value
      WikaPass = Trst.Fields(Trst.Fields.Count - 24).Value
      IdxKin = ""
      FrstEr = False
      Trst.MoveFirst()

      Do
        WrttnTam = 0
        WrtTam = 0
        IdxProg = 0
        SynIdx = False
        ' Marks the first row of this Ccode group so the second pass can return to it.
        Tmark = Trst.Bookmark
        SynCode = ""

        Do
          ' An Ecode change closes the previous Ecode's totals, but only when its last row set
          ' KeimIsx. The totals are finished by CatKin1, adjusted by FixSums when any of the four
          ' categories has both a nonzero STotPer and a nonzero KatVal, and then cleared.
          If SynCode <> "" And (SynCode <> Trim(Trst.Fields(1).Value) And KeimIsx) Then
            CatKin1(Trec, TamSums, TamKevod, TamErgIks, IdxProg, False)

            If (STotPer(0) <> 0 And KatVal(0) <> 0) Or (STotPer(1) <> 0 And KatVal(1) <> 0) Or (STotPer(2) <> 0 And KatVal(2) <> 0) Or (STotPer(3) <> 0 And KatVal(3) <> 0) Then FixSums_WrtNewEDOEAP(ProgArx, Trec, IdxProg, TamErgIks, TamKevod, KsV1, KsV2, KsV3, KsV4, KsV5, KsZ2, KsZ3, KsIdx, KatVal, STotPer)
            For I = 0 To 23
              TamSums(I, 0) = 0
              TamKevod(I, 0) = 0
              TamErgIks(I, 0, 0) = 0
              TamErgIks(I, 1, 0) = 0
              TamSums(I, 1) = 0
              TamKevod(I, 1) = 0
              TamErgIks(I, 0, 1) = 0
              TamErgIks(I, 1, 1) = 0
            Next
          End If
          IdxKin = Trim(Trst.Fields(0).Value)
          SynCode = Trim(Trst.Fields(1).Value)

          Trec.Ccode = Trst.Fields(0).Value
          Trec.Ecode = Trst.Fields(1).Value
          Trec.Ketos = Trst.Fields(2).Value
          Trec.Kmonth = Trst.Fields(3).Value
          Trec.Kapod = Trst.Fields(4).Value
          Lbprog.LoadKinKin(Trec, False, True, True, True, False, False, False, False)

          ' For program code 0001, the period dates come from EstProg and EendProg. Each is split
          ' into two, two and four characters, joined with slashes and parsed by CDate under the
          ' current culture.
          If Trec.ProgCode = "0001" Then
            Trec.Kprog(0) = CDate(Mid(Trst.Fields(Trst.Fields.Count - 27).Value, 1, 2) & "/" & Mid(Trst.Fields(Trst.Fields.Count - 27).Value, 3, 2) & "/" & Mid(Trst.Fields(Trst.Fields.Count - 27).Value, 5, 4))
            Trec.Kprog(1) = CDate(Mid(Trst.Fields(Trst.Fields.Count - 26).Value, 1, 2) & "/" & Mid(Trst.Fields(Trst.Fields.Count - 26).Value, 3, 2) & "/" & Mid(Trst.Fields(Trst.Fields.Count - 26).Value, 5, 4))
          End If
          KeimIsx = False
          KevodTam = 0

          ' Scans the twelve fund slots for codes known in Tamia that are non-blank and have a
          ' nonzero sum across the four amount cells. Once KevodTam reaches 2, the rest of the
          ' fund list for that slot is skipped, but later slots are still scanned.
          For I = 0 To 11
            For Lbtam = 0 To 99
              If Trec.KtamCod(I) = Tamia(Lbtam) And Trim(Trec.KtamCod(I)) <> "" And Trec.KergazAx(I, 0) + Trec.KergodAx(I, 0) + Trec.KergazAx(I, 1) + Trec.KergodAx(I, 1) <> 0 Then
                IsxTam = I
                Call SumOne_WrtNewEDOEAP(KevodTam, FrstEr, SynIdx, KeimIsx, Trec, PrepTrec, TamSums, LastCode, WrttnTam, WrtTam, IdxProg, TamKevod, TamErgIks, PrepCode, FrstCode, SErg, SComp, KatVal, STotPer)
                KevodTam = KevodTam + 1
                If KevodTam >= 2 Then Exit For
              End If
            Next
          Next

          Trst.MoveNext()
          If Trst.EOF Then Exit Do
          ' The inner loop ends at the end of the recordset or at the first row of a new Ccode,
          ' leaving the cursor there for the outer loop.
          If IdxKin <> Trim(Trst.Fields(0).Value) Then Exit Do
        Loop Until Trst.EOF

        ' Finishes the last Ecode of the group, which the change test above never reaches.
        CatKin1(Trec, TamSums, TamKevod, TamErgIks, IdxProg, False)
        If (STotPer(0) <> 0 And KatVal(0) <> 0) Or (STotPer(1) <> 0 And KatVal(1) <> 0) Or (STotPer(2) <> 0 And KatVal(2) <> 0) Or (STotPer(3) <> 0 And KatVal(3) <> 0) Then FixSums_WrtNewEDOEAP(ProgArx, Trec, IdxProg, TamErgIks, TamKevod, KsV1, KsV2, KsV3, KsV4, KsV5, KsZ2, KsZ3, KsIdx, KatVal, STotPer)
        If SynIdx Then
          SynCode = ""
          ' Second pass over the same Ccode group: it rewinds to the bookmark, writes the group
          ' header and clears the accumulators so sums are rebuilt row by row for output.
          Trst.Bookmark = Tmark
          WrtFirst_WrtNewEDOEAP(WrttnTam, WrtTam, IdxProg, Trst, Lbtam, IdxKin)

          For I = 0 To 23
            TamSums(I, 0) = 0 : TamKevod(I, 0) = 0 : TamErgIks(I, 0, 0) = 0 : TamErgIks(I, 1, 0) = 0
            TamSums(I, 1) = 0 : TamKevod(I, 1) = 0 : TamErgIks(I, 0, 1) = 0 : TamErgIks(I, 1, 1) = 0
          Next

          Do
            If SynCode <> "" And (SynCode <> Trim(Trst.Fields(1).Value) And KeimIsx) Then
              ' The cursor already sits on the next Ecode's first row, so it steps back one row
              ' and the writer sees the finished Ecode's last row. WrtOne is used when all four
              ' category pairs are zero, and WrtOneSyn otherwise.
              If Trst.EOF Then Trst.MoveLast() Else Trst.MovePrevious()
              If STotPer(0) = 0 And KatVal(0) = 0 And _
              STotPer(1) = 0 And KatVal(1) = 0 And _
              STotPer(2) = 0 And KatVal(2) = 0 And _
              STotPer(3) = 0 And KatVal(3) = 0 Then
                WrtOne_WrtNewEDOEAP(TamSums, TamKevod, TamErgIks, PrepCode, Trst, Trec, _
                LastCode, IsxTam, FrstCode, SErg, SComp, IdxProg)
              Else
                WrtOneSyn(Trec, Trst, ProgArx, TamSums, TamErgIks, IsxTam, TamKevod, PrepCode, FrstCode, _
                  KsV1, KsV2, KsV3, KsV4, KsV5, KsZ2, KsZ3, KsIdx, SErg, SComp, KatVal, STotPer)
              End If
            End If
            SynCode = Trim(Trst.Fields(1).Value)
            Trec.Ccode = Trst.Fields(0).Value
            Trec.Ecode = Trst.Fields(1).Value
            Trec.Ketos = Trst.Fields(2).Value
            Trec.Kmonth = Trst.Fields(3).Value
            Trec.Kapod = Trst.Fields(4).Value
            Lbprog.LoadKinKin(Trec, False, True, True, True, False, False, False, False)

            If Trec.ProgCode = "0001" Then
              Trec.Kprog(0) = CDate(Mid(Trst.Fields(Trst.Fields.Count - 27).Value, 1, 2) & "/" & Mid(Trst.Fields(Trst.Fields.Count - 27).Value, 3, 2) & "/" & Mid(Trst.Fields(Trst.Fields.Count - 27).Value, 5, 4))
              Trec.Kprog(1) = CDate(Mid(Trst.Fields(Trst.Fields.Count - 26).Value, 1, 2) & "/" & Mid(Trst.Fields(Trst.Fields.Count - 26).Value, 3, 2) & "/" & Mid(Trst.Fields(Trst.Fields.Count - 26).Value, 5, 4))
            End If
            KeimIsx = False
            KevodTam = 0

            For I = 0 To 11
              For Lbtam = 0 To 99
                If Trec.KtamCod(I) = Tamia(Lbtam) And Trim(Trec.KtamCod(I)) <> "" And Trec.KergazAx(I, 0) + Trec.KergodAx(I, 0) + Trec.KergazAx(I, 1) + Trec.KergodAx(I, 1) <> 0 Then
                  IsxTam = I
                  Call SumOne_WrtNewEDOEAP(KevodTam, FrstEr, SynIdx, KeimIsx, Trec, PrepTrec, TamSums, LastCode, WrttnTam, WrtTam, IdxProg, TamKevod, TamErgIks, PrepCode, FrstCode, SErg, SComp, KatVal, STotPer)
                  KevodTam = KevodTam + 1
                  If KevodTam >= 2 Then Exit For
                End If
              Next
            Next

            Trst.MoveNext()
            If Trst.EOF Then Exit Do
            If IdxKin <> Trim(Trst.Fields(0).Value) Then Exit Do
          Loop Until Trst.EOF

          ' Writes the group's last Ecode, which had no following change to trigger it, using the
          ' same repositioning and writer choice.
          If KeimIsx Then
            If Trst.EOF Then Trst.MoveLast() Else Trst.MovePrevious()
            If STotPer(0) = 0 And KatVal(0) = 0 And _
                STotPer(1) = 0 And KatVal(1) = 0 And _
                STotPer(2) = 0 And KatVal(2) = 0 And _
                STotPer(3) = 0 And KatVal(3) = 0 Then
              WrtOne_WrtNewEDOEAP(TamSums, TamKevod, TamErgIks, PrepCode, Trst, Trec, _
              LastCode, IsxTam, FrstCode, SErg, SComp, IdxProg)
            Else
              WrtOneSyn(Trec, Trst, ProgArx, TamSums, TamErgIks, IsxTam, TamKevod, PrepCode, FrstCode, _
                KsV1, KsV2, KsV3, KsV4, KsV5, KsZ2, KsZ3, KsIdx, SErg, SComp, KatVal, STotPer)
            End If
          End If
          ' WrtLast closes the group output; it is reached only when SynIdx was set by the first
          ' pass.
          WrtLast_WrtNewEDOEAP(SynIdx)
        End If
      Loop Until Trst.EOF
    End If

    ' FrstEr is changed only by the helpers it is passed to. If it is still False here, file 1 is
    ' closed and message 18 is shown. The error path skips this step.
    If Not FrstEr Then
      FileClose(1)
      ErrMess(18, "", "", 0)
    End If

    GoTo WrapUp
' Any failure is reported with its description and then falls through to the cleanup, so the
' recordset is closed on both paths.
ErrHandler:
    MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
WrapUp:
    If Trst.State <> ADODB.ObjectStateEnum.adStateClosed Then Trst.Close()
    Trst = Nothing
    On Error GoTo 0
  End Sub
End Class
