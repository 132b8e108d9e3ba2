' Writes one export file per company and pay type from a month's payroll rows. WrtTAPIT queries
' the rows and opens a new file whenever the company or the folded type changes. For each employee
' fund slot whose code belongs to the selected fund, it calls SumOne_WrtTAPIT to add to the totals
' and WrtOne_WrtTAPIT to write output. FixApodType_WrtTAPIT gives the type code used in the file
' name, and WrtSums_WrtTAPIT with Transfer_WrtTAPIT finish each file. The slot reaches
' SumOne_WrtTAPIT only through the shared I, so the caller's loop must set it first.
Partial Public Class PrtTapit
    Inherits System.Windows.Forms.Form

    Private Sub WrtTAPIT()

        Dim NewKin As Kinrec

        Dim PrevPrtKin As Kinrec

        Dim PrevI As Byte

        Dim ArMhtrErg As String
        Dim KprName As String
        Dim ApodTyp As String

        Dim RstRslt As New ADODB.Recordset

        Dim TamApod(99) As String
        Dim Per(99) As String
        Dim Tet(99) As Byte
        Dim PosApod(99) As Integer

        Dim J As Byte

        Dim KinName As String

        Dim IRPrt As Integer
        Dim ICol As Integer

        Dim GrandTotal(2) As Integer
        Dim FoundRow As Boolean
        Dim FoundCom As Boolean
        ' Bank, BankAsf and BankErg are per-bucket totals of days, amounts and the two
        ' contribution columns, indexed by the bucket SumOne_WrtTAPIT chooses.
        Dim Bank(24) As Int16
        Dim BankAsf(24) As Integer
        Dim BankErg(24, 1) As Integer

        Dim Posost(1) As Integer

        NewKin.Initialize()

        On Error GoTo ErrHandler

        KinName = ""
        FoundRow = False
        FoundCom = False
        Oapod = 255

        For I = 0 To 24
            Bank(I) = 0
            BankAsf(I) = 0
            BankErg(I, 0) = 0
            BankErg(I, 1) = 0
        Next I

        IRPrt = 0
        ICol = 0
        GrandTotal(0) = 0
        GrandTotal(1) = 0

        ' Fills TamApod with the fund codes of the fund typed in EidTam; the employee's 12 slots
        ' are matched against these.
        GetTameia(TamApod, Per, Tet, PosApod, EidTam.Text, T)

        ' Both SQL forms fold stored type 6 into 0 in column 4. Columns are also read by counting
        ' from the end (Count-8 and Count-7 dates, Count-2 slot codes, Count-1 company string), so
        ' the select list order must be kept.
        If Appl.AccSql = 0 Then
            Sql = "Select Kins.Ccode,Kins.Ecode,Ketos,Kmonth,Iif(Kapod=6,0,Kapod),Ergaz.EstProg,Ergaz.EendProg," & _
                  "Ergaz.Ekathg,Ergaz.Eamk,Ergaz.Eepon,Ergaz.Eonoma,Ergaz.EariMhtr,Company.Camt From " & _
                  "((Kins Inner Join Ergaz On Ergaz.Ccode=Kins.Ccode And Ergaz.Ecode=Kins.Ecode) " & _
                  "Inner Join Company On Company.Ccode=Kins.Ccode) " & _
                  "Inner Join ErgRest On Kins.Ccode=ErgRest.Ccode And Kins.Ecode=ErgRest.Ecode " & _
                  "Where Kins.Kapod In (0,1,2,3,6,8,9,10,11) " & _
                  "And Kins.Ketos=" & Val(Etos.Text) & " And Kins.Kmonth=" & Val(Mon.Text)
        Else
            Sql = "Select Kins.Ccode,Kins.Ecode,Ketos,Kmonth,(Case Kapod When 6 Then 0 Else Kapod End),Ergaz.EstProg,Ergaz.EendProg," & _
                  "Ergaz.Ekathg,Ergaz.Eamk,Ergaz.Eepon,Ergaz.Eonoma,Ergaz.EariMhtr,Company.Camt From " & _
                  "((Kins Inner Join Ergaz On Ergaz.Ccode=Kins.Ccode And Ergaz.Ecode=Kins.Ecode) " & _
                  "Inner Join Company On Company.Ccode=Kins.Ccode) " & _
                  "Inner Join ErgRest On Kins.Ccode=ErgRest.Ccode And Kins.Ecode=ErgRest.Ecode " & _
                  "Where Kins.Kapod In (0,1,2,3,6,8,9,10,11) " & _
                  "And Kins.Ketos=" & Val(Etos.Text) & " And Kins.Kmonth=" & Val(Mon.Text)
        End If

        ' The Kypo range is nested here, so it is ignored unless a company value is also given.
        If Trim(C(0)) <> "" Or Trim(C(1)) <> "" Or Trim(C(2)) <> "" Then
            Sql = Sql + " And Kins.Ccode>='" & Replace(C(0), "'", "''") & "' And Kins.Ccode<='" & Replace(C(1), "'", "''") & "'"

            ' An all-asterisk pattern means match everything, so no Like clause is added.
            If Ccode(2).Text <> New String("*", 10) Then
                Sql = Sql + " And Kins.Ccode Like '" & Replace(C(2), "'", "''") & "'"
            End If

            If Trim(Y(0)) <> "" Or Trim(Y(1)) <> "" Or Trim(Y(2)) <> "" Then
                Sql = Sql + " And Kins.Kypo>='" & Replace(Y(0), "'", "''") & "' And Kins.Kypo<='" & Replace(Y(1), "'", "''") & "'"

                If Ycode(2).Text <> New String("*", 4) Then
                    Sql = Sql + " And Kins.Kypo Like '" & Replace(Y(2), "'", "''") & "'"
                End If
            End If
        End If

        ' Index 9 means all types; indices 0, 1 and 2 also take 9, 10 and 11, e.g. "And Kapod In
        ' (1,10)". The test is on stored Kapod, so index 0 excludes stored type-6 rows.
        If Apod.SelectedIndex <> 9 Then
            Sql = Sql + " And Kapod In (" & Apod.SelectedIndex

            If Apod.SelectedIndex = 0 Then
                Sql = Sql + ",9"
            End If

            If Apod.SelectedIndex = 1 Then
                Sql = Sql + ",10"
            End If

            If Apod.SelectedIndex = 2 Then
                Sql = Sql + ",11"
            End If

            Sql = Sql + ")"

        End If

        ' Sorting by company and folded type makes each group open one file; sorting by employee
        ' puts a paired row right after its partner for the skip below.
        If Appl.AccSql = 0 Then
            Sql = Sql + " Order By Kins.Ccode,Kins.Ketos,Kins.Kmonth,Iif(Kapod=6,0,Kapod),Kins.Ecode"
        Else
            Sql = Sql + " Order By Kins.Ccode,Kins.Ketos,Kins.Kmonth,(Case Kapod When 6 Then 0 Else Kapod End),Kins.Ecode"
        End If

        RstRslt.Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)

        If RstRslt.RecordCount > 0 Then

            RstRslt.MoveFirst()

            Do
                ' Starts a new output file on the first row, when the pay type in column 4
                ' changes, or when the company changes. Oapod 255 marks that no type has been read
                ' yet.
                If Not Oapod = 255 And Oapod <> RstRslt.Fields(4).Value Or KinName = "" Or KinName <> RstRslt.Fields(0).Value Then

                    If KinName <> "" Then
                        WrtSums_WrtTAPIT(KprName, IRPrt, ICol, GrandTotal, ApodTyp)
                        Transfer_WrtTAPIT(FoundCom)
                    End If

                    ' The last column holds ten 24-character slots; a slot matches when its first
                    ' four characters equal the fund code, and characters 5 to 13 give the name.
                    ' For J = 1 that compares 25 to 28 and takes 29 to 37. With no match, KprName
                    ' keeps its old value.
                    For J = 0 To 9
                        If EidTam.Text = Mid(RstRslt.Fields(RstRslt.Fields.Count - 1).Value, J * 24 + 1, 4) Then
                            KprName = Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 1).Value, J * 24 + 5, 9))
                            KprName = New String("0", 9 - Len(KprName)) & KprName
                            Exit For
                        End If
                    Next J

                    FixApodType_WrtTAPIT(RstRslt, ApodTyp)

                    ' Month becomes two digits: "3" gives "03", "11" stays.
                    FlExtName = "C:\K" & Strings.Right(Etos.Text, 2) & IIf(Val(Mon.Text) <= 9, "0" & Val(Mon.Text), Mon.Text) & ApodTyp & Trim(KprName)

                    If Not GetFile(RstRslt.Fields(0).Value, "") Then GoTo EndOfProc

                    FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)

                End If

                KinName = RstRslt.Fields(0).Value
                Oapod = RstRslt.Fields(4).Value

                ' Column 4 is 0 for stored types 0 and 6, so the type-6 record is loaded and
                ' summed first; it is written only by the fallback below.
                If RstRslt.Fields(4).Value = 0 Then
                    NewKin.Ccode = RstRslt.Fields(0).Value
                    NewKin.Ecode = RstRslt.Fields(1).Value
                    NewKin.Ketos = RstRslt.Fields(2).Value
                    NewKin.Kmonth = RstRslt.Fields(3).Value
                    NewKin.Kapod = 6

                    LoadKinKin(NewKin, False, True, True, True, False, False, False, False)
                    ' A Ketos of 0 after loading is taken as no record, and the type-6 pass is
                    ' skipped.
                    If NewKin.Ketos = 0 Then GoTo PrevCont

                    ' Program dates are stored as DDMMYYYY text and rebuilt as DD/MM/YYYY for
                    ' CDate.
                    If NewKin.ProgCode = "0001" Then
                        NewKin.Kprog(0) = CDate(Mid(RstRslt.Fields(RstRslt.Fields.Count - 8).Value, 1, 2) & "/" & Mid(RstRslt.Fields(RstRslt.Fields.Count - 8).Value, 3, 2) & "/" & Mid(RstRslt.Fields(RstRslt.Fields.Count - 8).Value, 5, 4))
                        NewKin.Kprog(1) = CDate(Mid(RstRslt.Fields(RstRslt.Fields.Count - 7).Value, 1, 2) & "/" & Mid(RstRslt.Fields(RstRslt.Fields.Count - 7).Value, 3, 2) & "/" & Mid(RstRslt.Fields(RstRslt.Fields.Count - 7).Value, 5, 4))
                    End If

                    For I = 0 To 11
                        For J = 0 To 99
                            ' A slot counts only when its code is non-blank, in TamApod and has
                            ' non-zero contributions. A code listed twice in TamApod is counted
                            ' twice.
                            If NewKin.KtamCod(I) = TamApod(J) And Trim(NewKin.KtamCod(I)) <> "" And (NewKin.KergazAx(I, 0) + NewKin.KergodAx(I, 0) + NewKin.KergazAx(I, 1) + NewKin.KergodAx(I, 1) <> 0) Then
                                Call SumOne_WrtTAPIT(FoundRow, FoundCom, NewKin, RstRslt, BankErg, BankAsf, Bank, ArMhtrErg, Posost)
                                PrevI = I
                            End If
                        Next J
                    Next I

                    ' Kept, with its fund slot in PrevI, so that a later row whose own entry fails to
                    ' load writes this type-6 entry instead.
                    PrevPrtKin = NewKin
PrevCont:
                End If


                NewKin.Ccode = RstRslt.Fields(0).Value
                NewKin.Ecode = RstRslt.Fields(1).Value
                NewKin.Ketos = RstRslt.Fields(2).Value
                NewKin.Kmonth = RstRslt.Fields(3).Value
                ' Uses the folded type, so a row that came from stored type 6 loads the type-0
                ' record here.
                NewKin.Kapod = RstRslt.Fields(4).Value

                LoadKinKin(NewKin, False, True, True, True, False, False, False, False)

                If NewKin.Ketos <> 0 Then

                    If NewKin.ProgCode = "0001" Then
                        NewKin.Kprog(0) = CDate(Mid(RstRslt.Fields(RstRslt.Fields.Count - 8).Value, 1, 2) & "/" & Mid(RstRslt.Fields(RstRslt.Fields.Count - 8).Value, 3, 2) & "/" & Mid(RstRslt.Fields(RstRslt.Fields.Count - 8).Value, 5, 4))
                        NewKin.Kprog(1) = CDate(Mid(RstRslt.Fields(RstRslt.Fields.Count - 7).Value, 1, 2) & "/" & Mid(RstRslt.Fields(RstRslt.Fields.Count - 7).Value, 3, 2) & "/" & Mid(RstRslt.Fields(RstRslt.Fields.Count - 7).Value, 5, 4))
                    End If

                    For I = 0 To 11
                        For J = 0 To 99
                            If NewKin.KtamCod(I) = TamApod(J) And Trim(NewKin.KtamCod(I)) <> "" And (NewKin.KergazAx(I, 0) + NewKin.KergodAx(I, 0) + NewKin.KergazAx(I, 1) + NewKin.KergodAx(I, 1) <> 0) Then
                                Call SumOne_WrtTAPIT(FoundRow, FoundCom, NewKin, RstRslt, BankErg, BankAsf, Bank, ArMhtrErg, Posost)
                                WrtOne_WrtTAPIT(NewKin, RstRslt, Posost, ArMhtrErg, Bank, BankAsf, KprName, IRPrt, ICol, GrandTotal, BankErg)
                            End If
                        Next J
                    Next I
                Else
                    I = PrevI
                    NewKin = PrevPrtKin
                    WrtOne_WrtTAPIT(NewKin, RstRslt, Posost, ArMhtrErg, Bank, BankAsf, KprName, IRPrt, ICol, GrandTotal, BankErg)
                End If

                RstRslt.MoveNext()

                ' A following row with the same company, employee, period and folded type is the
                ' paired record already handled, so it is passed over; a Kapod of 6 is folded to 0
                ' to compare.
                If Not RstRslt.EOF Then
                    With RstRslt
                        If (NewKin.Ccode = .Fields(0).Value And _
                            NewKin.Ecode = .Fields(1).Value And NewKin.Ketos = .Fields(2).Value And _
                            NewKin.Kmonth = .Fields(3).Value And _
                            IIf(NewKin.Kapod = 6, 0, NewKin.Kapod) = .Fields(4).Value) Then RstRslt.MoveNext()
                    End With
                End If


            Loop Until RstRslt.EOF

            WrtSums_WrtTAPIT(KprName, IRPrt, ICol, GrandTotal, ApodTyp)
            Transfer_WrtTAPIT(FoundCom)

        End If

        If Not FoundRow Then
            FileClose(1)
            ErrMess(18, "", "", 0)
        End If

        GoTo EndOfProc

' Shows the error text, closes file 1 and falls through to the recordset cleanup.
ErrHandler:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        FileClose(1)
EndOfProc:

        If RstRslt.State <> ADODB.ObjectStateEnum.adStateClosed Then RstRslt.Close()
        RstRslt = Nothing
        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Types 9, 10 and 11 share the codes of 0, 1 and 2; an unlisted value leaves ApodTyp
    ''' unchanged.
    ''' </summary>
    Private Sub FixApodType_WrtTAPIT(ByRef RstRslt As ADODB.Recordset, ByRef ApodTyp As String)
        Select Case RstRslt.Fields(4).Value
            Case Is = 0, Is = 9
                ApodTyp = "01"

            Case Is = 1, Is = 10
                ApodTyp = "04"

            Case Is = 2, Is = 11
                ApodTyp = "03"

            Case Is = 3
                ApodTyp = "05"

            Case Is = 6
                ApodTyp = "15"

            Case Is = 8
                ApodTyp = "02"

        End Select

    End Sub

    Private Sub SumOne_WrtTAPIT(ByRef RowFnd As Boolean, ByRef ComFnd As Boolean, ByRef Prtkin As Kinrec, _
                                ByRef RstRslt As ADODB.Recordset, ByRef Eisf(,) As Integer, ByRef Apods() As Integer, _
                                ByRef Days() As Int16, ByRef ArMhtrErg As String, ByRef Posost() As Integer)

        Dim Ii As Integer
        Dim Mer As Byte
        Dim BatHmer As Integer

        RowFnd = True
        ComFnd = True

        Posost(0) = Prtkin.Kposost(I, 0)
        Posost(1) = Prtkin.Kposost(I, 1)
        Mer = Prtkin.Kbarea(I)

        ArMhtrErg = Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 2).Value, I * 10 + 1, 6))
        ArMhtrErg = New String("0", 9 - Len(ArMhtrErg)) & ArMhtrErg

        ' Buckets 5 to 9 are reserved for the fixed totals below, so type buckets skip them; an
        ' unlisted type leaves K unchanged.
        Select Case Prtkin.Kapod
            Case 0, 6
                K = 0

            Case 1
                K = 3

            Case 2
                K = 2

            Case 3
                K = 4

            Case 8
                K = 1

            Case 9
                K = 11

            Case 10
                K = 12

            Case 11
                K = 13

        End Select

        BatHmer = 0

        If Prtkin.Kapod <> 8 Then

            ' Each KdtAsth value is divided by 10 and rounded first, so 30 and 20 give 3 + 2 = 5
            ' days.
            BatHmer = RoundNum(Prtkin.KdtAsth(0) / 10, 0) + RoundNum(Prtkin.KdtAsth(1) / 10, 0) + _
                      RoundNum(Prtkin.KdtAsth(2) / 10, 0) + RoundNum(Prtkin.KdtAsth(3) / 10, 0) + _
                      RoundNum(Prtkin.KdtAsth(4) / 10, 0) + RoundNum(Prtkin.KdtAsth(5) / 10, 0)

            ' These days, their amounts and contribution column 1 go to bucket 5. A Ksposo entry
            ' is added only where Kstype at position Ii+2 is not "Α".
            If BatHmer <> 0 Then
                Days(5) = Days(5) + BatHmer
                Apods(5) = Apods(5) + Prtkin.Kaxia3 + Prtkin.Kepidoma

                For Ii = 0 To 28
                    If Mid(Prtkin.Kstype, Ii + 2, 1) <> "Α" Then
                        Apods(5) = Apods(5) + Prtkin.Ksposo(Ii, 1)
                    End If
                Next Ii

                Eisf(5, 0) = Eisf(5, 0) + Prtkin.KergazAx(I, 1)
                Eisf(5, 1) = Eisf(5, 1) + Prtkin.KergodAx(I, 1)
            End If

            ' Days are added only when K is 0, 10 or 11, which here means types 0, 6 and 9, less
            ' the bucket-5 days: Kdays 25 with the 5 above puts 20 in bucket 0.
            If K = 0 Or K = 10 Or K = 11 Then
                Days(K) = Days(K) + Prtkin.Kdays - BatHmer
            End If
            Apods(K) = Apods(K) + Prtkin.Kmisthos + Prtkin.KprosDoro

            For Ii = 0 To 28
                If Mid(Prtkin.Kstype, Ii + 2, 1) <> "Α" Then
                    Apods(K) = Apods(K) + Prtkin.Ksposo(Ii, 0)
                End If

                ' Apods(7) totals the first 12 Kaxia values; each of the five KepidAxia goes to
                ' the type's bucket when KepTakt is 1, otherwise to bucket 9.
                If Ii <= 11 Then
                    Apods(7) = Apods(7) + Prtkin.Kaxia(Ii)
                End If

                If Ii <= 4 Then
                    If Prtkin.KepTakt(Ii) = 1 Then
                        Apods(K) = Apods(K) + Prtkin.KepidAxia(Ii)
                    Else
                        Apods(9) = Apods(9) + Prtkin.KepidAxia(Ii)
                    End If
                End If
            Next Ii

            Apods(6) = Apods(6) + Prtkin.Kprim
            Apods(8) = Apods(8) + Prtkin.Kisol

            Eisf(K, 0) = Eisf(K, 0) + Prtkin.KergazAx(I, 0)
            Eisf(K, 1) = Eisf(K, 1) + Prtkin.KergodAx(I, 0)
        Else
            ' Type 8 assigns instead of adding, so bucket 1 keeps only the last slot summed, with
            ' Kanadrom less KanNoEisf and no days.
            Apods(K) = Prtkin.Kanadrom - Prtkin.KanNoEisf
            Eisf(K, 0) = Prtkin.KergazAx(I, 0)
            Eisf(K, 1) = Prtkin.KergodAx(I, 0)
        End If


    End Sub
End Class
