' Builds one yearly output file per company from payroll records: a single query returns every
' matching payroll row for the year, sorted by company and employee tax number, and the outer loop
' handles one company at a time. For each company it opens file number 1, then uses a saved
' bookmark to scan that company's rows five times: once for company totals, then once each for
' categories 10, 15, 17 and 18. In each scan it calls the matching _Analyt2011 routines whenever
' the first nine characters of the tax number change, and once more after the scan ends. Those
' routines share the non-local OrMon, OrSum, OrDim, OrDimNo, OrDimDate, CompCode and tax fields
' set here, plus the local totals arrays passed to them. After the fifth scan the file is closed
' and Transfer_Analyt2011 runs before the next company starts.
Partial Module LbEktyp

    Public Sub WrtAnalyt2011(Acomp As String, Ecomp As String, Mcomp As String, Etos As Short, Oikodom As Boolean, EpilComp As String, WrtAuto As Boolean)
        Dim Kins As New Lbprog.Kinrec
        Dim ErgRst As New ADODB.Recordset
        Dim First As Boolean
        Dim Break As Boolean
        Dim Pk As Object
        Dim Mis As Byte
        Dim TotOrg(7) As Integer
        Dim TotEKF(7) As Integer
        Dim ApoTayf As String
        Dim MisID As String
        Dim Kathgoria As String
        Dim KefalArray(2) As Integer
        Dim ApoMin As Integer

        On Error GoTo ErrHand
        Kins.Initialize()
        FixOria(Acomp, Ecomp, Mcomp, 10)
        LoadParams(Etos, ApoMin, KefalArray)

        ' Columns after Cmon are later read by offsets counted from the end of this select list
        ' (Count-1 is Eafm, Count-22 is Cmon), so adding or moving a column shifts every such
        ' offset.
        ApoTayf = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod,Cmon,(Select Darth From ProsFor Where Company.Ccode=ProsFor.Ccode And ProsFor.Cetos=" & Etos & " And ProsFor.Ctype=0) As Arth,Ergaz.EypalOrom,(Select Ddats From ProsFor Where Company.Ccode=ProsFor.Ccode And ProsFor.Cetos=" & Etos & " And ProsFor.Ctype=0) As Dats,Company.CnomMorf,Company.CtaxisCode,Company.CtaxisPass,Company.Cepon,Company.CafmTayf,Company.CeidComp,Company.Codos,Company.Cpolh,Company.Ctk,Company.Cstrogg,Ergaz.Eepon,Ergaz.Eonoma,Ergaz.EonomPat,Ergaz.Eodos,Ergaz.Earithm,Ergaz.Epolh,Ergaz.Etk,Ergaz.Eafm From ((Kins Inner Join KinsIst On (Kins.Ccode=KinsIst.Ccode And Kins.Ecode=KinsIst.Ecode And Kins.Ketos=KinsIst.Ietos And Kins.Kmonth=KinsIst.Imonth And Kins.Kapod=KinsIst.Iapod)) Inner Join Ergaz On (Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode)) Inner Join Company On Kins.Ccode=Company.Ccode Where Ergaz.EypalOrom<=2 And Ergaz.Efmy=1 And Kins.Ketos=" & Etos & IIf(Oikodom = False, " And Ergaz.Eoikodom=0", "")
        If EpilComp = "" Then
            If Acomp <> "" Or Ecomp <> "" Or Mcomp <> "" And Mcomp <> New String("*", 10) Then
                ' Single quotes are doubled so each code stays inside its SQL string literal.
                ApoTayf = ApoTayf & " And Kins.Ccode>='" & Replace(Trim(Acomp), "'", "''") & "' And Kins.Ccode<='" & Replace(Trim(Ecomp), "'", "''") & "'"
                If Mcomp <> "" And Mcomp <> New String("*", 10) Then ApoTayf = ApoTayf & " And Kins.Ccode Like '" & Replace(Trim(Mcomp), "'", "''") & "'"
            End If
        Else
            ApoTayf = ApoTayf & " And ("
            Do
                ' EpilComp holds fixed ten-character codes; its length must be a multiple of ten
                ' so the loop reaches an empty string. For example, two codes A and B give
                ' (Ergaz.Ccode='A' Or Ergaz.Ccode='B').
                ApoTayf = ApoTayf & "Ergaz.Ccode='" & Replace(Trim(Mid(EpilComp, 1, 10)), "'", "''") & "' Or "
                EpilComp = Right(EpilComp, Len(EpilComp) - 10)
            Loop Until EpilComp = ""
            ' Drops the trailing " Or ", which is four characters, before closing the parenthesis.
            ApoTayf = Left(ApoTayf, Len(ApoTayf) - 4) & ")"
        End If
        ' This ordering keeps each company's rows together, and each tax number's rows together
        ' inside it; every group-break test below depends on that.
        ApoTayf = ApoTayf & " Order By Kins.Ccode,Ergaz.Eafm,Kins.Ecode"

        ' A static cursor supplies the RecordCount and Bookmark that the company loop needs to
        ' rewind to Pk for each pass.
        ErgRst.Open(ApoTayf, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If ErgRst.RecordCount > 0 Then
            ErgRst.MoveFirst()
            Do
                OrMon = 0
                Dim Apalloipa As Integer
                Apalloipa = 0
                For I = 0 To 11
                    ' These run inside one loop over 0 to 11, with guards for the smaller arrays:
                    ' TotOrg and TotEKF have 8 slots, OrSum has rows 0 to 2, and OrDim, OrDimNo
                    ' and OrDimDate have 12 rows. These are the only places this method zeroes
                    ' them, once per company.
                    If I <= 7 Then TotOrg(I) = 0
                    If I <= 7 Then TotEKF(I) = 0
                    If I <= 2 Then OrSum(I, 0) = 0 : OrSum(I, 1) = 0 : OrSum(I, 2) = 0 : OrSum(I, 3) = 0 : OrSum(I, 4) = 0 : OrSum(I, 5) = 0 : OrSum(I, 6) = 0 : OrSum(I, 7) = 0
                    OrDim(I, 0) = 0 : OrDim(I, 1) = 0 : OrDim(I, 2) = 0 : OrDim(I, 3) = 0 : OrDim(I, 4) = 0
                    OrDimNo(I) = "" : OrDimDate(I) = ""
                Next I
                CompCode = "" : MisID = "" : First = True
                ' Pk marks the company's first row; each later pass rewinds to it.
                If ErgRst.EOF = False Then Pk = ErgRst.Bookmark
                ' Analytika Misthodosias
                FlExtName = "C:\JL10"
                ' A False result jumps to Telos, which ends the whole run rather than skipping
                ' just this company.
                If Lbmodule.GetFile(ErgRst.Fields(0).Value, "") = False Then GoTo Telos
                FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)
                Do
                    ' A group is a company plus the first nine characters of Eafm, so rows whose
                    ' tax numbers share those nine characters are totalled together. In this
                    ' single-line If, both Break = True and the call depend on the condition.
                    If (MisID <> Left(ErgRst.Fields(ErgRst.Fields.Count - 1).Value, 9) Or CompCode <> Trim(ErgRst.Fields(0).Value)) And MisID <> "" Then Break = True : FixTotal_Analyt2011(ErgRst, TotOrg, TotEKF, First, Break, Mis, Apalloipa, KefalArray, ApoMin)
                    ' On a company change the loop exits without MoveNext, so the cursor rests on
                    ' the next company's first row. Every later pass stops at that same row.
                    If CompCode <> Trim(ErgRst.Fields(0).Value) And CompCode <> "" Then WrtTotal_Analyt2011(ErgRst, TotEKF, Etos) : Exit Do
                    CompCode = Trim(ErgRst.Fields(0).Value)
                    MisID = Left(ErgRst.Fields(ErgRst.Fields.Count - 1).Value, 9)
                    NomMorf = Trim(ErgRst.Fields(ErgRst.Fields.Count - 18).Value)
                    TaxisCode = Trim(ErgRst.Fields(ErgRst.Fields.Count - 17).Value)
                    TaxisPass = Trim(ErgRst.Fields(ErgRst.Fields.Count - 16).Value)
                    OrMon = ErgRst.Fields(ErgRst.Fields.Count - 22).Value
                    If IsDBNull(ErgRst.Fields(ErgRst.Fields.Count - 19).Value) = False Then
                        For I = 0 To 11
                            ' Arth holds twelve 12-character slots and Dats twelve 8-character
                            ' slots. For I = 1, chars 13–24 of Arth and chars 9–16 of Dats are
                            ' read, the latter joined as 2, 2 and 4 characters with slashes.
                            OrDimNo(I) = Mid(ErgRst.Fields(ErgRst.Fields.Count - 21).Value, I * 12 + 1, 12)
                            If Trim(OrDimNo(I)) <> "" Then OrDimDate(I) = Mid(ErgRst.Fields(ErgRst.Fields.Count - 19).Value, I * 8 + 1, 2) & "/" & Mid(ErgRst.Fields(ErgRst.Fields.Count - 19).Value, I * 8 + 3, 2) & "/" & Mid(ErgRst.Fields(ErgRst.Fields.Count - 19).Value, I * 8 + 5, 4)
                        Next I
                    End If
                    ' Rows with Kapod 5 are left out of the company totals pass.
                    If ErgRst.Fields(4).Value <> 5 Then
                        Kins.Ccode = ErgRst.Fields(0).Value
                        Kins.Ecode = ErgRst.Fields(1).Value
                        Kins.Ketos = ErgRst.Fields(2).Value
                        Kins.Kmonth = ErgRst.Fields(3).Value
                        Kins.Kapod = ErgRst.Fields(4).Value
                        Lbprog.LoadKinKin(Kins, False, False, True, False, False, False, False, False)
                        Lbprog.CalcKinSums(Kins)
                        SumOne_Analyt2011(ErgRst, Apalloipa, Kins, TotOrg, First)
                    End If
                    ErgRst.MoveNext()
                    If ErgRst.EOF = True Then Exit Do
                Loop
                ' Oi Kathgories apoxorhshs
                If ErgRst.EOF = True Then
                    Break = True
                    FixTotal_Analyt2011(ErgRst, TotOrg, TotEKF, First, Break, Mis, Apalloipa, KefalArray, ApoMin)
                    If TotEKF(1) <> 0 Then WrtTotal_Analyt2011(ErgRst, TotEKF, Etos)
                End If
                ' Apoxoroumenoi - Misthodosoi
                ErgRst.Bookmark = Pk
                CompCode = "" : MisID = "" : First = False : Kathgoria = "10"
                Do
                    ' A group is written only if its TotOrg(1) is nonzero. The Apalloipa amount is
                    ' written before FixTotal.
                    If MisID <> Left(ErgRst.Fields(ErgRst.Fields.Count - 1).Value, 9) And MisID <> "" And TotOrg(1) <> 0 Then
                        If Apalloipa <> 0 Then WrtApalForErg_Analyt2011(ErgRst, Apalloipa)
                        Break = False : FixTotal_Analyt2011(ErgRst, TotOrg, TotEKF, First, Break, Mis, Apalloipa, KefalArray, ApoMin) : WrtErg_Analyt2011(ErgRst, Apalloipa, Kathgoria, TotOrg)
                    End If
                    If CompCode <> Trim(ErgRst.Fields(0).Value) And CompCode <> "" Then Exit Do
                    CompCode = Trim(ErgRst.Fields(0).Value)
                    MisID = Left(ErgRst.Fields(ErgRst.Fields.Count - 1).Value, 9)
                    Kins.Ccode = ErgRst.Fields(0).Value
                    Kins.Ecode = ErgRst.Fields(1).Value
                    Kins.Ketos = ErgRst.Fields(2).Value
                    Kins.Kmonth = ErgRst.Fields(3).Value
                    Kins.Kapod = ErgRst.Fields(4).Value
                    Lbprog.LoadKinKin(Kins, False, False, True, False, False, False, False, False)
                    Lbprog.CalcKinSums(Kins)
                    ' Kapod 5 rows add to Apalloipa instead of TotOrg. For example, with KepFmy
                    ' (0,1,0,0,0) and KepidAxia (100,50,30,0,0), slots 0, 2, 3 and 4 qualify and
                    ' 130 is added.
                    If ErgRst.Fields(4).Value <> 5 Then
                        SumOne_Analyt2011(ErgRst, Apalloipa, Kins, TotOrg, First)
                    Else
                        For I = 0 To 4
                            If Kins.KepFmy(I) = 0 Then Apalloipa = Apalloipa + Kins.KepidAxia(I)
                        Next
                    End If
                    ErgRst.MoveNext()
                    If ErgRst.EOF = True Then Exit Do
                Loop

                ' Flushes the last group of the pass, which the in-loop check never reaches.
                If TotOrg(1) <> 0 Then
                    If Apalloipa <> 0 Then WrtApalForErg_Analyt2011(ErgRst, Apalloipa)
                    Break = False : FixTotal_Analyt2011(ErgRst, TotOrg, TotEKF, First, Break, Mis, Apalloipa, KefalArray, ApoMin) : WrtErg_Analyt2011(ErgRst, Apalloipa, Kathgoria, TotOrg)
                End If
                ' Analytika MH MISThSEOS (ERGODOTOYMENOI - AMEIBONTES)
                ErgRst.Bookmark = Pk
                CompCode = "" : MisID = "" : First = False : Kathgoria = "15"
                Do
                    If MisID <> Left(ErgRst.Fields(ErgRst.Fields.Count - 1).Value, 9) And MisID <> "" And TotOrg(1) <> 0 Then
                        Break = False
                        FixTotal_Analyt2011(ErgRst, TotOrg, TotEKF, First, Break, Mis, Apalloipa, KefalArray, ApoMin) : WrtErg_Analyt2011(ErgRst, Apalloipa, Kathgoria, TotOrg)
                    End If
                    If CompCode <> Trim(ErgRst.Fields(0).Value) And CompCode <> "" Then Exit Do
                    CompCode = Trim(ErgRst.Fields(0).Value)
                    MisID = Left(ErgRst.Fields(ErgRst.Fields.Count - 1).Value, 9)
                    ' This pass is the reverse of pass 10: only Kapod 5 rows are summed.
                    If ErgRst.Fields(4).Value = 5 Then
                        Kins.Ccode = ErgRst.Fields(0).Value
                        Kins.Ecode = ErgRst.Fields(1).Value
                        Kins.Ketos = ErgRst.Fields(2).Value
                        Kins.Kmonth = ErgRst.Fields(3).Value
                        Kins.Kapod = ErgRst.Fields(4).Value
                        Lbprog.LoadKinKin(Kins, False, False, True, False, False, False, False, False)
                        Lbprog.CalcKinSums(Kins)
                        SumOne_Analyt2011(ErgRst, Apalloipa, Kins, TotOrg, First)
                    End If
                    ErgRst.MoveNext()
                    If ErgRst.EOF = True Then Exit Do
                Loop

                ' As in pass "10", FixTotal_Analyt2011 is called before writing here.
                If TotOrg(1) <> 0 Then Break = False : FixTotal_Analyt2011(ErgRst, TotOrg, TotEKF, First, Break, Mis, Apalloipa, KefalArray, ApoMin) : WrtErg_Analyt2011(ErgRst, Apalloipa, Kathgoria, TotOrg)

                ' Diorismoi oriwn klpa
                ErgRst.Bookmark = Pk
                CompCode = "" : MisID = "" : First = False : Break = False : Kathgoria = "17"
                Do
                    ' Unlike passes 10 and 15, each group is handed on with no TotOrg(1) check,
                    ' and no rows are loaded or summed here.
                    If MisID <> Left(ErgRst.Fields(ErgRst.Fields.Count - 1).Value, 9) And MisID <> "" Then
                        GetAuto_Analyt2011(ErgRst, Kathgoria, TotOrg, TotEKF, First, Break, Mis, Apalloipa, KefalArray, ApoMin, Etos)
                    End If
                    If CompCode <> Trim(ErgRst.Fields(0).Value) And CompCode <> "" Then Exit Do
                    CompCode = Trim(ErgRst.Fields(0).Value)
                    MisID = Left(ErgRst.Fields(ErgRst.Fields.Count - 1).Value, 9)
                    ErgRst.MoveNext()
                    If ErgRst.EOF = True Then Exit Do
                Loop

                ' A final call after the loop covers the last tax number; the summary call follows
                ' only when WrtAuto is set.
                GetAuto_Analyt2011(ErgRst, Kathgoria, TotOrg, TotEKF, First, Break, Mis, Apalloipa, KefalArray, ApoMin, Etos)
                If WrtAuto = True Then GetRstAuto_Analyt2011(ErgRst, TotOrg, Kathgoria, Etos)
                ' Dapanes sindiasmou
                ErgRst.Bookmark = Pk
                CompCode = "" : MisID = "" : First = False : Break = False : Kathgoria = "18"
                Do
                    If MisID <> Left(ErgRst.Fields(ErgRst.Fields.Count - 1).Value, 9) And MisID <> "" Then
                        GetRent_Analyt2011(ErgRst, Kathgoria, TotOrg, TotEKF, First, Break, Mis, Apalloipa, KefalArray, ApoMin, Etos)
                    End If
                    If CompCode <> Trim(ErgRst.Fields(0).Value) And CompCode <> "" Then Exit Do
                    CompCode = Trim(ErgRst.Fields(0).Value)
                    MisID = Left(ErgRst.Fields(ErgRst.Fields.Count - 1).Value, 9)
                    ErgRst.MoveNext()
                    If ErgRst.EOF = True Then Exit Do
                Loop
                ' Same closing pattern as pass 17: last group, then the summary only when WrtAuto
                ' is set.
                GetRent_Analyt2011(ErgRst, Kathgoria, TotOrg, TotEKF, First, Break, Mis, Apalloipa, KefalArray, ApoMin, Etos)
                If WrtAuto = True Then GetRstRent_Analyt2011(ErgRst, TotOrg, Kathgoria, Etos)

                FileClose(1)
                Transfer_Analyt2011()
                ' Passes end at end of records or at the next company's first row, and this test
                ' decides between them.
                If ErgRst.EOF = True Then Exit Do
            Loop
        Else
            ' An empty result set only raises message 18; no file is opened.
            ErrMess(18, "", "", 0)
        End If
        GoTo Telos
ErrHand:
        ' For error 71 the user may choose Retry, which resumes at the statement that failed; any
        ' other answer or error falls through to the cleanup.
        If Err.Number = 71 Then
            If MsgBox("Το Drive δεν είναι έτοιμο.", MsgBoxStyle.RetryCancel Or MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ") = MsgBoxResult.Retry Then Resume
        Else
            MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        End If
        ' The handler closes file 1, then runs into Telos, which also closes the recordset if it
        ' is still open.
        FileClose(1)
Telos:
        If ErgRst.State <> ADODB.ObjectStateEnum.adStateClosed Then ErgRst.Close()
        ErgRst = Nothing
        On Error GoTo 0
    End Sub

End Module
