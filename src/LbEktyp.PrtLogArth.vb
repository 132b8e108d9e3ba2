' Prints an accounting article of payroll movements for a year and a month range, to the screen,
' to a text file or to a CSV file. The code builds one SQL query over Kins joined with Ergaz,
' Company and Ypo, filtered by the caller's options. It sorts the rows so that each company,
' payment type and branch forms a contiguous group. It walks the rows and adds each one into the
' article held in Ea through SumOne_LogArth. At every group break it flushes Ea with
' PrtArthro_LogArth and reloads the accounts with LoadLogs_LogArth. In cost mode the whole row set
' is rescanned once per cost code, and each row is weighted by its share for that code.
Imports ADODB

Partial Module LbEktyp

  Public Sub PrtLogArth(ByVal Acomp As String, ByVal Ecomp As String, ByVal Mcomp As String, ByVal Aerg As String, ByVal Eerg As String, ByVal Merg As String, ByVal Aypo As String, ByVal Eypo As String, ByVal Mypo As String, ByVal Etos As Short, ByVal Mon1 As Byte, ByVal Mon2 As Byte, ByVal Apod As Byte, ByVal PerCost As Boolean, ByVal PerErg As Boolean, ByVal PerYpo As Boolean, ByVal Oikodom As Boolean, ByVal Rest1 As Boolean, ByVal Rest2 As Boolean, ByVal Cost As String, ByVal TotEt As Boolean, ByVal EpilComp As String, ByVal ToFile As Boolean, ByVal Kathg As String, ByVal EnhmEso As Boolean, ByVal PrtCsv As Boolean, ByVal PrtProk As Boolean, ByVal OnePage As Boolean, ByVal PerKin As Boolean, ByVal EidSkop As Boolean, ByVal PrtEidSkop As Boolean)

    Dim the3Prg As New Lbprint, MisReg As New Recordset, GrCostData As New Recordset
    Dim EIRec As New Lbprog.Kinrec, Ea As New LogArth
    Dim ErgCount As Integer
    Dim DataFound As Boolean, FoundCost As Boolean
    Dim CostCate As Byte
    ' Previous-row keys used to detect group breaks; an empty PrevComp or PrevYpo, or a PrevKay of
    ' -1, marks that no group has started yet.
    Dim ToBemod As String, PrevYpo As String, PrevErg As String, PrevComp As String, PrevDescr As String, PrevKinErg As String, PrevYlog As String, PrevCost As String
    ' Weight passed to SumOne_LogArth, where 100 is a full share; it stays 100 outside cost mode.
    Dim MeroKmerTot As Single
    Dim FoundPok As Boolean, FoundYpon As Boolean
    Dim NoOfKins(1) As Integer
    Dim ErYpoE(2) As Integer
    ' ToBeAdd(0) holds the bookmark of the first row of the current group and is passed to every
    ' PrtArthro_LogArth call.
    Dim ToBeAdd(1) As Object
    Dim PrevKay As Short
    Dim OnlyUn As Boolean, OnlyCdiff As Boolean
    Dim ErYpoEKod(1) As Integer

    '**! Εκτύπωση Λογιστικού Αρθρου

    EIRec.Initialize()
    'arxikopoihsh periexomenou arthrou
    Ea.Initialize()

    '*!    arxikopoihsh metavlhtwn
    PrevKay = -1
    PrevComp = "" : PrevErg = "" : PrevDescr = "" : PrevYpo = "" : PrevYlog = "" : PrevKinErg = "" : PrevCost = ""
    ' Only the cost branch changes this value, so outside it every row is summed at the full
    ' share.
    MeroKmerTot = 100
    DataFound = False
    OnlyUn = True : OnlyCdiff = True
    ZeroLogs(Ea)

    '*!    dhmiourgia select query
    ToBemod = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod,Kins.Kypo,EsynErg,Camt,CsynErg,Cepon,Eepon,Eonoma,EonomPat,EcostCod,EcostPos1,EcostPos2,EcostPos3,EcostPos4,ElogPlhr,ElogProk,ElogDan,Eepag,Yaddr,Ylog From ((Kins Inner Join Ergaz On Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode) Inner Join Company On Company.Ccode=Kins.Ccode) Inner Join Ypo On Ypo.Ccode=Kins.Ccode And Ypo.Ycode=Kins.Kypo Where OthPrg=0 And "
    ' The year and the inclusive month range are always applied; for example, Mon1 3 and Mon2 5
    ' keep months 3, 4 and 5.
    ToBemod = ToBemod & " Kins.Ketos=" & CShort(Etos) & " And Kins.Kmonth>=" & Mon1 & " And Kins.Kmonth<=" & Mon2
    If Trim(Kathg) <> "" Then ToBemod = ToBemod & " And Ergaz.Ekathg='" & Replace(Kathg, "'", "''") & "'"
    If Oikodom = False Then ToBemod = ToBemod & " And Kins.Koikodom=0"
    ' With neither flag set, EypalOrom must be at most 2. With only Rest1 set, 3 is excluded. With
    ' only Rest2 set, values up to 3 are kept. With both set, no EypalOrom condition is added.
    If Rest1 = False And Rest2 = False Then
      ToBemod = ToBemod & " And Ergaz.EypalOrom<=2"
    Else  'tote exei epilegei pws ena apo ta 2 pedia
      If Rest1 = True And Rest2 = False Then ToBemod = ToBemod & " And Ergaz.EypalOrom<>3"
      If Rest1 = False And Rest2 = True Then ToBemod = ToBemod & " And Ergaz.EypalOrom<=3"
    End If    'tote exei epilegei kai ta 2 οποτε δεν προστιθεται τιποτα
    ' EidSkop restricts the query to Kapod 10 alone and overrides Apod.
    If EidSkop = True Then
      ToBemod = ToBemod & " And Kins.Kapod In (10)"
    Else
      ' An Apod of 9 selects every Kapod from 0 to 8. Any other value selects that Kapod alone,
      ' and Apod 1 with PrtEidSkop adds 10, so the clause reads In (1,10).
      If Apod <> 9 Then  'tote exoun zitithei mia sigkekrimenh apodosh
        ToBemod = ToBemod & " And Kins.Kapod In (" & Apod & IIf(PrtEidSkop = True And Apod = 1, ",10", "") & ")"
      Else
        ToBemod = ToBemod & IIf(PrtEidSkop = True, " And Kins.Kapod In (0,1,2,3,4,5,6,7,8,10)", " And Kins.Kapod In (0,1,2,3,4,5,6,7,8)")
      End If
    End If

    If EpilComp = "" Then
      ' Each range bound and Like pattern has its quotes doubled before it is put into the SQL. A
      ' pattern made only of asterisks, ten for companies and four for branches, adds no Like
      ' clause.
      If Acomp <> "" Or Ecomp <> "" Or Mcomp <> "" And Mcomp <> New String("*"c, 10) Then
        ToBemod = ToBemod & " And Kins.Ccode>='" & Replace(Trim(Acomp), "'", "''") & "' And Kins.Ccode<='" & Replace(Trim(Ecomp), "'", "''") & "'"
        If Mcomp <> "" And Mcomp <> New String("*"c, 10) Then ToBemod = ToBemod & " And Kins.Ccode Like '" & Replace(Trim(Mcomp), "'", "''") & "'"
        If Aypo <> "" Or Eypo <> "" Or Mypo <> "" And Mypo <> New String("*"c, 4) Then
          ToBemod = ToBemod & " And Kins.Kypo>='" & Replace(Trim(Aypo), "'", "''") & "' And Kins.Kypo<='" & Replace(Trim(Eypo), "'", "''") & "'"
          If Mypo <> "" And Mypo <> New String("*"c, 4) Then ToBemod = ToBemod & " And Kins.Kypo Like '" & Replace(Trim(Mypo), "'", "''") & "'"
        End If
      End If
      If Aerg <> "" Or Eerg <> "" Or Merg <> "" And Merg <> New String("*"c, 10) Then
        ToBemod = ToBemod & " And Kins.Ecode>='" & Replace(Trim(Aerg), "'", "''") & "' And Kins.Ecode<='" & Replace(Trim(Eerg), "'", "''") & "'"
        If Merg <> "" And Merg <> New String("*"c, 10) Then ToBemod = ToBemod & " And Kins.Ecode Like '" & Replace(Trim(Merg), "'", "''") & "'"
      End If
    Else
      ' EpilComp is a run of 10-character company codes. Each pass takes the first 10 characters,
      ' adds an equality test joined by " Or ", and drops those characters. For 20 characters this
      ' gives two tests, and the final " Or " (4 characters) is then replaced by the closing
      ' parenthesis.
      ToBemod = ToBemod & " And ("
      Do
        ToBemod = ToBemod & "Kins.Ccode='" & Replace(Trim(Mid(EpilComp, 1, 10)), "'", "''") & "' Or "
        EpilComp = Right(EpilComp, Len(EpilComp) - 10)
      Loop Until EpilComp = ""
      ToBemod = Left(ToBemod, Len(ToBemod) - 4) & ")"
    End If

    ' The sort order must match the break tests below. Kapod is sorted after the company only when
    ' PerKin is set, and Kypo only when PerYpo is set, so each group checked below arrives as one
    ' contiguous block.
    If PerKin = False Then
      If Not PerYpo Then
        ToBemod = ToBemod & " Order By Kins.Ccode,Kins.Ecode"
      Else
        ToBemod = ToBemod & " Order By Kins.Ccode,Kins.Kypo,Kins.Ecode"
      End If
    Else
      If Not PerYpo Then
        ToBemod = ToBemod & " Order By Kins.Ccode,Kins.Kapod,Kins.Ecode"
      Else
        ToBemod = ToBemod & " Order By Kins.Ccode,Kins.Kapod,Kins.Kypo,Kins.Ecode"
      End If
    End If

    'to select query gia oles tis apodoseis
    If PerCost = False Then
      ' A static cursor gives a usable RecordCount, MoveFirst and Bookmark.
      MisReg.Open(ToBemod, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
      If MisReg.RecordCount > 0 Then
        DataFound = True
        ' The screen preview window is opened only when the output goes neither to a file nor to
        ' CSV and EnhmEso is off.
        If ToFile = False And EnhmEso = False And PrtCsv = False Then
          the3Prg.MdiParent = Main
          the3Prg.Show()
          the3Prg.InitTitles("LbCompDt  YpoDt     ErgDt", "Εταιρεία  Υποκ/μα   Εργ/μενος")
        End If

        MisReg.MoveFirst()
        ToBeAdd(0) = MisReg.Bookmark
        Do

          '*!    elegxos gia allagh etairias
          If PrevComp <> Trim(MisReg.Fields(0).Value) Or PrevComp = "" Then
            Lbprog.LoadDtComp(MisReg.Fields(0).Value, Etos) 'pernei tous katalogous
            If PrevComp <> "" Then
              PrtArthro_LogArth(the3Prg, EIRec, Acomp, Ea, MisReg, GrCostData, ToBeAdd,
                                     PerErg, TotEt, PrevYlog, EnhmEso, PrtCsv, ToFile, CostCate, PrtProk, PerCost,
                                     ErYpoE, PrevYpo, PrevDescr, PrevComp, PrevCost, PrevErg, PrevKinErg, PerYpo, OnePage,
                                     NoOfKins, Etos, Mon2, Mon1, ErgCount, OnlyUn, OnlyCdiff, PerKin)
              If (ToFile = True Or PrtCsv = True) Then
                FileClose(1)
              End If
            End If
            ' One output file is opened per company, and its name is built from the company code,
            ' with .Csv added for CSV. If GetFile fails, the recordset is closed and the whole
            ' routine exits.
            If ToFile = True Or PrtCsv = True Then  'kleinei to proigoumeno kai anoigei neo file
              ErgCount = 0
              FlExtName = "C:\Log" & MisReg.Fields(0).Value
              If PrtCsv = True Then
                FlExtName = FlExtName & ".Csv"
              End If
              If Not Lbmodule.GetFile(MisReg.Fields(0).Value, "") Then
                MisReg.Close() : Exit Sub
              End If
              FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)
            End If
            'pernei oles tis metavlites apodoshs
            PrevComp = Trim(MisReg.Fields(0).Value) : PrevErg = MisReg.Fields(MisReg.Fields.Count - 15).Value
            PrevKay = CShort(MisReg.Fields(4).Value)
            PrevYpo = Trim(MisReg.Fields(5).Value)
            PrevKinErg = MisReg.Fields(MisReg.Fields.Count - 2).Value : PrevYlog = MisReg.Fields(MisReg.Fields.Count - 1).Value
            LoadLogs_LogArth(Ea, PrevComp)
          End If

          '*!        elegxos gia allagh apodoshs
          If (PrevKay <> Trim(MisReg.Fields(4).Value) Or PrevKay = -1) And PerKin = True Then
            PrtArthro_LogArth(the3Prg, EIRec, Acomp, Ea, MisReg, GrCostData, ToBeAdd,
                                     PerErg, TotEt, PrevYlog, EnhmEso, PrtCsv, ToFile, CostCate, PrtProk, PerCost,
                                     ErYpoE, PrevYpo, PrevDescr, PrevComp, PrevCost, PrevErg, PrevKinErg, PerYpo, OnePage,
                                     NoOfKins, Etos, Mon2, Mon1, ErgCount, OnlyUn, OnlyCdiff, PerKin)
            OnlyCdiff = True
            PrevKay = CShort(MisReg.Fields(4).Value)
          End If
          ' The branch break applies only when PerYpo is set. The first branch of a company is not
          ' flushed, because PrevYpo is empty only before the first group.
          If (PrevYpo <> Trim(MisReg.Fields(5).Value) Or PrevYpo = "") And PerYpo = True Then
            If PrevYpo <> "" Then
              PrtArthro_LogArth(the3Prg, EIRec, Acomp, Ea, MisReg, GrCostData, ToBeAdd,
                                     PerErg, TotEt, PrevYlog, EnhmEso, PrtCsv, ToFile, CostCate, PrtProk, PerCost,
                                     ErYpoE, PrevYpo, PrevDescr, PrevComp, PrevCost, PrevErg, PrevKinErg, PerYpo, OnePage,
                                     NoOfKins, Etos, Mon2, Mon1, ErgCount, OnlyUn, OnlyCdiff, PerKin)
            End If
            PrevYpo = Trim(MisReg.Fields(5).Value)
            PrevKay = CShort(MisReg.Fields(4).Value)
            PrevKinErg = MisReg.Fields(MisReg.Fields.Count - 2).Value : PrevYlog = MisReg.Fields(MisReg.Fields.Count - 1).Value
            LoadLogs_LogArth(Ea, PrevComp)
          End If
          ' Per-row steps: key EIRec from the row, load its movement with LoadKinKin, run CalcEa
          ' and CalcKinSums, then CalcPosEisf. Count-18 is index 6, EsynErg. Finally
          ' SumOne_LogArth adds the row into Ea. The row is moved only after it is summed.
          EIRec.Ccode = MisReg.Fields(0).Value : EIRec.Ecode = MisReg.Fields(1).Value
          EIRec.Ketos = MisReg.Fields(2).Value : EIRec.Kmonth = MisReg.Fields(3).Value
          EIRec.Kapod = MisReg.Fields(4).Value
          Lbprog.LoadKinKin(EIRec, False, False, True, False, False, False, False, False)
          CalcEa(EIRec, Etos)
          Lbprog.CalcKinSums(EIRec)
          CalcPosEisf(EIRec, PosEisf, FoundPok, MisReg.Fields(MisReg.Fields.Count - 18).Value)
          SumOne_LogArth(EIRec, Ea, MisReg, NoOfKins, MeroKmerTot, TotEt, PrtProk, OnePage, ErYpoEKod,
                               FoundPok, FoundYpon)
          MisReg.MoveNext()
        Loop Until MisReg.EOF = True
        ' The last group has no following break, so it is flushed here after the loop.
        PrtArthro_LogArth(the3Prg, EIRec, Acomp, Ea, MisReg, GrCostData, ToBeAdd,
                               PerErg, TotEt, PrevYlog, EnhmEso, PrtCsv, ToFile, CostCate, PrtProk, PerCost,
                               ErYpoE, PrevYpo, PrevDescr, PrevComp, PrevCost, PrevErg, PrevKinErg, PerYpo, OnePage,
                               NoOfKins, Etos, Mon2, Mon1, ErgCount, OnlyUn, OnlyCdiff, PerKin)
      End If
      MisReg.Close()

    Else
      ' Selects the cost codes whose Ccode starts with "05" followed by Cost. For example, a Cost
      ' of "12" compares Left(Ccode,4) with '0512'.
      GrCostData.Open("Select * From Codes Where Left(Ccode," & 2 + Len(Cost) & ")=" & "'" & "05" & Replace(Cost, "'", "''") & "'" & " Order By Ccode", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
      If GrCostData.RecordCount > 0 Then
        GrCostData.MoveFirst()
        MisReg.Open(ToBemod, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
        If MisReg.RecordCount > 0 Then
          ' In cost mode a CSV run opens a single file, named from the first row's company, for
          ' all companies and cost codes.
          If PrtCsv = False Then
            the3Prg.MdiParent = Main
            the3Prg.Show()
            the3Prg.InitTitles("LbCompDt  YpoDt     ErgDt", "Εταιρεία  Υποκ/μα   Εργ/μενος")
          Else
            FlExtName = "C:\Log" & Trim(MisReg.Fields(0).Value) & ".Csv"
            If Not Lbmodule.GetFile(MisReg.Fields(0).Value, "") Then
              MisReg.Close() : GrCostData.Close() : Exit Sub
            End If
            FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)
          End If
          DataFound = True
          Do
            ' Each cost code restarts the scan from the first row. FoundCost records whether any
            ' row had a non-zero share for this code.
            FoundCost = False : MisReg.MoveFirst() : ToBeAdd(0) = MisReg.Bookmark
            Do

              ' CostCate, read after this call, decides whether the row takes part in the current
              ' cost code.
              FindKost_LogArth(MisReg, GrCostData, CostCate)

              If CostCate = 1 Or CostCate = 5 Or CostCate = 9 Or CostCate = 13 Then
                ' CostCate 1, 5, 9 and 13 give (CostCate+3)\4 = 1 to 4, which selects EcostPos1 to
                ' EcostPos4 (Count-10 to Count-7). ErgDt stores the percentage × 100, so a stored
                ' 2500 becomes a share of 25, on the scale of the 100 used for a full share.
                MeroKmerTot = MisReg.Fields(MisReg.Fields.Count - 11 + (CostCate + 3) \ 4).Value / 100
                ' Rows whose share for this cost code is zero are skipped entirely, so they cause
                ' no group breaks.
                If MeroKmerTot <> 0 Then
                  FoundCost = True
                  ' Same company break as in the plain branch, without the payment-type break. The
                  ' group bookmark is taken again from the current row.
                  If PrevComp <> Trim(MisReg.Fields(0).Value) Or PrevComp = "" Then
                    Lbprog.LoadDtComp(MisReg.Fields(0).Value, Etos)
                    If PrevComp <> "" Then
                      PrtArthro_LogArth(the3Prg, EIRec, Acomp, Ea, MisReg, GrCostData, ToBeAdd,
                                             PerErg, TotEt, PrevYlog, EnhmEso, PrtCsv, ToFile, CostCate, PrtProk, PerCost,
                                             ErYpoE, PrevYpo, PrevDescr, PrevComp, PrevCost, PrevErg, PrevKinErg, PerYpo, OnePage,
                                             NoOfKins, Etos, Mon2, Mon1, ErgCount, OnlyUn, OnlyCdiff, PerKin)
                    End If
                    If Not MisReg.EOF Then ToBeAdd(0) = MisReg.Bookmark
                    PrevComp = Trim(MisReg.Fields(0).Value) : PrevErg = MisReg.Fields(MisReg.Fields.Count - 15).Value
                    PrevYpo = Trim(MisReg.Fields(5).Value)
                    PrevKinErg = MisReg.Fields(MisReg.Fields.Count - 2).Value : PrevYlog = MisReg.Fields(MisReg.Fields.Count - 1).Value
                    LoadLogs_LogArth(Ea, PrevComp)
                  End If
                  If (PrevYpo <> Trim(MisReg.Fields(5).Value) Or PrevYpo = "") And PerYpo = True Then 'ΤΟ ΙΔΙΟ ΜΕ ΤΟ ΑΝΩ με ypo
                    If PrevYpo <> "" Then
                      PrtArthro_LogArth(the3Prg, EIRec, Acomp, Ea, MisReg, GrCostData, ToBeAdd,
                                             PerErg, TotEt, PrevYlog, EnhmEso, PrtCsv, ToFile, CostCate, PrtProk, PerCost,
                                             ErYpoE, PrevYpo, PrevDescr, PrevComp, PrevCost, PrevErg, PrevKinErg, PerYpo, OnePage,
                                             NoOfKins, Etos, Mon2, Mon1, ErgCount, OnlyUn, OnlyCdiff, PerKin)
                    End If
                    PrevYpo = Trim(MisReg.Fields(5).Value)
                    PrevKinErg = MisReg.Fields(MisReg.Fields.Count - 2).Value : PrevYlog = MisReg.Fields(MisReg.Fields.Count - 1).Value
                    LoadLogs_LogArth(Ea, PrevComp)
                  End If
                  ' PrevCost keeps the last four characters of the current cost code. It is empty
                  ' at the start of each pass because of the reset below.
                  If (PrevCost <> Right(GrCostData.Fields(0).Value, 4) Or PrevCost = "") Then
                    If PrevCost <> "" And FoundCost = True Then
                      PrtArthro_LogArth(the3Prg, EIRec, Acomp, Ea, MisReg, GrCostData, ToBeAdd,
                                             PerErg, TotEt, PrevYlog, EnhmEso, PrtCsv, ToFile, CostCate, PrtProk, PerCost,
                                             ErYpoE, PrevYpo, PrevDescr, PrevComp, PrevCost, PrevErg, PrevKinErg, PerYpo, OnePage,
                                             NoOfKins, Etos, Mon2, Mon1, ErgCount, OnlyUn, OnlyCdiff, PerKin)
                    End If
                    PrevCost = Right(GrCostData.Fields(0).Value, 4)
                  End If
                  EIRec.Ccode = MisReg.Fields(0).Value : EIRec.Ecode = MisReg.Fields(1).Value
                  EIRec.Ketos = MisReg.Fields(2).Value : EIRec.Kmonth = MisReg.Fields(3).Value
                  EIRec.Kapod = MisReg.Fields(4).Value
                  Lbprog.LoadKinKin(EIRec, False, False, True, False, False, False, False, False)
                  CalcEa(EIRec, Etos)
                  Lbprog.CalcKinSums(EIRec)
                  CalcPosEisf(EIRec, PosEisf, FoundPok, MisReg.Fields(MisReg.Fields.Count - 18).Value)
                  SumOne_LogArth(EIRec, Ea, MisReg, NoOfKins, MeroKmerTot, TotEt, PrtProk, OnePage, ErYpoEKod,
                                       FoundPok, FoundYpon)
                End If

              End If
              MisReg.MoveNext()
            Loop Until MisReg.EOF = True
            ' A cost code with no contributing rows prints nothing.
            If FoundCost = True Then
              PrtArthro_LogArth(the3Prg, EIRec, Acomp, Ea, MisReg, GrCostData, ToBeAdd,
                                     PerErg, TotEt, PrevYlog, EnhmEso, PrtCsv, ToFile, CostCate, PrtProk, PerCost,
                                     ErYpoE, PrevYpo, PrevDescr, PrevComp, PrevCost, PrevErg, PrevKinErg, PerYpo, OnePage,
                                     NoOfKins, Etos, Mon2, Mon1, ErgCount, OnlyUn, OnlyCdiff, PerKin)
            End If
            ' Clearing the keys makes the next cost code start new groups and reload company data
            ' on its first contributing row.
            PrevComp = "" : PrevYpo = "" : PrevYlog = "" : PrevCost = ""
            GrCostData.MoveNext()
          Loop Until GrCostData.EOF = True
        End If
        MisReg.Close()
      End If
      GrCostData.Close()
    End If
    '**************************************************************************************
    If DataFound = True Then
      ' Titles and printing are set only for screen output. For example, Mon1 1 and Mon2 3 give a
      ' title ending in "1-3/" followed by the year.
      If EnhmEso = False Then
        If ToFile = False And PrtCsv = False Then
          the3Prg.FixTitles("Λογιστικό Αρθρο " & CStr(Mon1) & "-" & CStr(Mon2) & "/" & CStr(Etos), 0, False)
          the3Prg.FixTitles("Εταιρεία/Υποκατάστημα/Κέντρο Κόστους/Αποδοχές                                  |  |", 1, True)
          the3Prg.FixTitles("                                  |Λογαριασμός     |     Χρεώσεις|    Πιστώσεις|  |", 2, True)
          the3Prg.FixTitles("Επώνυμο/Ονομα/Πατρώνυμο           |                |             |             |  |", 3, True)
          the3Prg.Initprint(83, 4, 0, 0, True, True, False, "", "Example Ltd", "")
          the3Prg.PictPages()
        Else
          ' The file still open from the last company, or the single CSV file, is closed here
          ' before the message.
          FileClose(1)
          ErrMess(43, "", "", 0)
        End If
      End If
    Else
      ' Reached when no row matched, in either branch.
      ErrMess(18, "", "", 0)
    End If
    GrCostData = Nothing : MisReg = Nothing

    ' EnhmEso ends with its own message whether or not any data was found.
    If EnhmEso = True Then ErrMess(27, "", "", 0)

  End Sub

End Module
