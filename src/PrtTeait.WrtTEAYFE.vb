Partial Public Class PrtTeait
    Inherits System.Windows.Forms.Form

#Region " EISAGOGH KAI KYKLOFORIA TIS SELIDA KATA IL "
    ''' <summary>
    ''' At 46 or more lines, writes the page-break marker line, restarts the count at zero and
    ''' reprints the page heading through PrtComp_PrtTEAYFE; below 46 it does nothing.
    ''' </summary>
    Private Sub ChgPage_PrtTEAYFE(ByRef LinNo As Short, ByRef Prt As Norneto.Lbprint, ByRef RstRslt As ADODB.Recordset)
        If LinNo >= 46 Then
            'apisthmhs allagh selidas
            Prt.PutLine(New String(" ", 132) & "0#   ", "")
            LinNo = 0
            PrtComp_PrtTEAYFE(Prt, RstRslt, LinNo)
        End If
    End Sub
#End Region

#Region " EKTYPWSH PRGMTOC 1 - TEAYFE "
    Private Sub WrtTEAYFE()
        Dim ObjRec As Norneto.Lbprog.Kinrec
        Dim J As Byte
        Dim N As Byte

        Dim RstRslt As New ADODB.Recordset
        Dim CcodeTmp As String
        Dim EcodeTmp As String

        ' Room for 100 fund codes; each row's fund slots are matched against empCod.
        Dim empCod(99) As String
        Dim empONM(99) As String
        Dim empTMK(99) As Byte
        Dim EmpPRM(99) As Integer

        Dim Kind As Byte
        Dim ENAME As String
        Dim PostED As String

        Dim RowFnd As Boolean
        Dim ComFnd As Boolean

        ' These accumulators reach SumOne_WrtTEAYFE under other names: DayCom as Apods (amounts),
        ' LastCick as Days, Adeis as Eisf (employee and employer contributions), TotApods as
        ' Posost (the two percentages) and AreaCom as Prog (program code per column).
        Dim LastKapod As Short
        Dim AreaCom(24) As String
        Dim LastCick(24) As Short
        Dim DayCom(24) As Integer
        Dim Adeis(24, 1) As Integer
        Dim TotApods(1) As Integer
        Dim Pope As Integer
        Dim Epi As Integer
        Dim SumDays(1) As Integer

        ObjRec.Initialize()
        CcodeTmp = ""
        EcodeTmp = ""
        RowFnd = False
        ComFnd = False
        ' -1 marks that no row has been read yet, so the first row never counts as a pay-type
        ' change.
        LastKapod = -1
        Pope = 0
        Epi = 0
        SumDays(0) = 0
        SumDays(1) = 0

        For I = 0 To 24
            LastCick(I) = 0
            DayCom(I) = 0
            Adeis(I, 0) = 0
            Adeis(I, 1) = 0
            AreaCom(I) = ""
        Next

        Call GetTameia(empCod, empONM, empTMK, EmpPRM, EidTam.Text, T)

        ' The later code reads the last columns by counting from the end: Count-7 is EstProg,
        ' Count-6 EendProg, Count-3 EariMhtr and Count-1 Camt, so adding or reordering columns
        ' shifts all of them.
        Sql = "Select  Kins.Ccode, Kins.Ecode, Kins.Ketos, Kins.Kmonth, Kins.Kapod, Ergaz.EstProg, " _
              & "Ergaz.EendProg, Ergaz.Eepon, Ergaz.Eonoma, " _
              & "Ergaz.EariMhtr, Ergaz.Ekathg,Company.Camt " _
              & "From (Kins Inner Join Ergaz On Ergaz.Ccode = Kins.Ccode " _
              & "And Ergaz.Ecode = Kins.Ecode) " _
              & "Inner Join Company On Company.Ccode = Kins.Ccode " _
              & "Where Kins.Kapod In (0,1,2,3,6,8) " _
              & "And Kins.Ketos = " & Val(Etos.Text) _
              & " And Kins.Kmonth = " & Val(Mon.Text)

        ' The company range, and inside it the Kypo range, are added only when some bound or
        ' pattern is filled in; a Kypo filter alone is ignored.
        If Trim(C(0)) <> "" Or Trim(C(1)) <> "" Or Trim(C(2)) <> "" Then
            Sql = Sql & " And Kins.Ccode>='" & Replace(C(0), "'", "''") & "'" _
                & " And Kins.Ccode<='" & Replace(C(1), "'", "''") & "'"

            ' Ten asterisks in the pattern box means any company, so no Like clause is added.
            If Ccode.Item(2).Text <> New String("*", 10) Then
                Sql = Sql & " And Kins.Ccode Like '" & Replace(C(2), "'", "''") & "'"
            End If

            If Trim(Y(0)) <> "" Or Trim(Y(1)) <> "" Or Trim(Y(2)) <> "" Then
                Sql = Sql & " And Kins.Kypo>='" & Replace(Y(0), "'", "''") & "'" _
                    & " And Kins.Kypo<='" & Replace(Y(1), "'", "''") & "'"

                If Ycode.Item(2).Text <> New String("*", 4) Then
                    Sql = Sql & " And Kins.Kypo Like '" & Replace(Y(2), "'", "''") & "'"
                End If
            End If
        End If

        ' Index 9 keeps the fixed pay-type list. Any other index narrows the query to that single
        ' value, which returns no rows when the value is not in the list.
        If Apod.SelectedIndex <> 9 Then 'mono an EINAI SE EPILOGH
            'TMHMATOS
            Sql = Sql & " And Kapod In (" & Apod.SelectedIndex
            Sql += ")"
        End If

        ' The break logic below depends on this order, because a company or pay type must arrive
        ' as one unbroken run.
        Sql += " Order By Kins.Ccode, Kins.Kapod, Kins.Ecode"

        ' Retrieve the results of a query.
        RstRslt.Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)

        If RstRslt.RecordCount > 0 Then
            RstRslt.MoveFirst()

            Do
                ' Flush the previous employee's totals when the employee code, pay type or company
                ' changes. This runs before the file switch below, so they are written under the
                ' previous company and pay type.
                If (EcodeTmp <> "") And ((EcodeTmp <> RstRslt.Fields(1).Value) Or (LastKapod <> RstRslt.Fields(4).Value) Or (CcodeTmp <> RstRslt.Fields(0).Value)) Then
                    Call WrtOne(TotApods, RstRslt, DayCom, Adeis, PostED, _
                                ENAME, ObjRec, LastCick, Kind, SumDays, _
                                Epi, Pope, AreaCom)
                End If

                'gt ean alla3ei to ccode h to kapod pame se allo arxeio
                If ((LastKapod <> -1) And (LastKapod <> RstRslt.Fields(4).Value)) Or _
                    ((CcodeTmp = "") Or (CcodeTmp <> RstRslt.Fields(0).Value)) Then

                    ' On the first row there is no file to finish. When only the pay type changed,
                    ' the company must have had rows, so Transfer always runs. When the company
                    ' changed with no contributing row, the empty file is removed instead.
                    If CcodeTmp <> "" Then
                        'Τελευταίο record της εταιρίας.
                        If ComFnd Or CcodeTmp = RstRslt.Fields(0).Value Then
                            Call Transfer(Epi, SumDays, ComFnd, Pope, PostED, LastKapod)
                        Else
                            ' A company with no contributing row leaves no file, as at the end.
                            FileClose(1) : Kill(FlExtName)
                        End If
                    End If

                    'FLEXTNAME=C:\K
                    'FLEXTNAME=FLEXTNAME & last 2 digits from Kins.Ketos
                    'FLEXTNAME=FLEXTNAME & 2 digits from Kins.Kmonth
                    FlExtName = "C:\K" & Microsoft.VisualBasic.Right(CStr(RstRslt.Fields(2).Value), 2) _
                                & IIf(RstRslt.Fields(3).Value <= 9, "0" & CStr(RstRslt.Fields(3).Value), CStr(RstRslt.Fields(3).Value))
                    'FLEXTNAME=FLEXTNAME + 2 digits for Kapod: 0,9=01 1,10=04 2,11=03 3=05 6=15 8=02
                    Select Case RstRslt.Fields(4).Value
                        ' Pay types share suffixes: for example, both 2 and 11 give "03", and a
                        ' month of 3 is padded to "03" before the suffix.
                        Case 0, 9
                            FlExtName += "01"
                        Case 1, 10
                            FlExtName += "04"
                        Case 2, 11
                            FlExtName += "03"
                        Case 3
                            FlExtName += "05"
                        Case 6
                            FlExtName += "15"
                        Case 8
                            FlExtName += "02"
                    End Select
                    'FLEXTNAME=FLEXTNAME + 9 digits from Company.Camt for the fund in EidTam
                    For J = 0 To 9
                        ' Camt holds 10 slots of 24 characters, each a 4-character fund code
                        ' followed by a 9-character number. Slot 2, for example, has its code at
                        ' characters 49 to 52 and its number at 53 to 61, and "12345" is padded to
                        ' "000012345". If no slot matches, nothing is appended and PostED keeps
                        ' its earlier value.
                        If EidTam.Text = Mid(RstRslt.Fields(RstRslt.Fields.Count - 1).Value, J * 24 + 1, 4) Then
                            PostED = New String("0", 9 - Len(Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 1).Value, J * 24 + 5, 9)))) _
                                     & Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 1).Value, J * 24 + 5, 9))
                            FlExtName += PostED
                            Exit For
                        End If
                    Next

                    ' If GetFile fails, the rest of the rows and the final transfer are skipped.
                    If Not GetFile(RstRslt.Fields(0).Value, "") Then GoTo CloseRst

                    ' Every write and close in this method uses file number 1, so only one export
                    ' file is open at a time.
                    FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)
                End If

                ' These values become the comparison keys for the next row's break tests.
                CcodeTmp = RstRslt.Fields(0).Value : EcodeTmp = RstRslt.Fields(1).Value
                LastKapod = RstRslt.Fields(4).Value : ObjRec.Ccode = RstRslt.Fields(0).Value
                ObjRec.Ecode = RstRslt.Fields(1).Value : ObjRec.Ketos = RstRslt.Fields(2).Value
                ObjRec.Kmonth = RstRslt.Fields(3).Value : ObjRec.Kapod = RstRslt.Fields(4).Value
                LoadKinKin(ObjRec, False, True, True, True, False, False, False, False)
                ' For program 0001, the start and end fields are read as eight characters ddMMyyyy
                ' and rebuilt as day/month/year before conversion.
                If ObjRec.ProgCode = "0001" Then
                    ObjRec.Kprog(0) = CDate(Mid(RstRslt.Fields(RstRslt.Fields.Count - 7).Value, 1, 2) _
                                            & "/" & Mid(RstRslt.Fields(RstRslt.Fields.Count - 7).Value, 3, 2) _
                                            & "/" & Mid(RstRslt.Fields(RstRslt.Fields.Count - 7).Value, 5, 4))
                    ObjRec.Kprog(1) = CDate(Mid(RstRslt.Fields(RstRslt.Fields.Count - 6).Value, 1, 2) _
                                            & "/" & Mid(RstRslt.Fields(RstRslt.Fields.Count - 6).Value, 3, 2) _
                                            & "/" & Mid(RstRslt.Fields(RstRslt.Fields.Count - 6).Value, 5, 4))
                End If

                For I = 0 To 11
                    For N = 0 To 99
                        If (ObjRec.KtamCod(I) = empCod(N)) And
                            (Trim(ObjRec.KtamCod(I)) <> "") And
                            (ObjRec.KergazAx(I, 0) + ObjRec.KergodAx(I, 0) + ObjRec.KergazAx(I, 1) + ObjRec.KergodAx(I, 1) <> 0) Then

                            ' J goes in as K and comes back holding the pay-type column.
                            Call SumOne_WrtTEAYFE(RowFnd, ComFnd, ObjRec, J, RstRslt, Adeis, DayCom, LastCick, _
                                                  ENAME, Kind, TotApods, AreaCom)
                        End If
                    Next
                Next

                RstRslt.MoveNext()

            Loop Until RstRslt.EOF

            ' The last employee's totals are never flushed inside the loop, so they are written
            ' here.
            If ComFnd Then
                'graye to teleftaio data
                Call WrtOne(TotApods, RstRslt, DayCom, Adeis, PostED,
                            ENAME, ObjRec, LastCick, Kind, SumDays,
                            Epi, Pope, AreaCom)

                Call Transfer(Epi, SumDays, ComFnd, Pope, PostED, LastKapod)
            Else
                FileClose(1)

                ' Delete file.
                Kill(FlExtName)
            End If
        End If

        ' No contributing row in the whole run closes the file and reports message 18.
        If Not (RowFnd) Then
            FileClose(1)

            ErrMess(18, "", "", 0)
        End If

CloseRst:
        ' Unload objects.
        RstRslt.Close()
        RstRslt = Nothing
        On Error GoTo 0
    End Sub
#End Region

#Region " EKTYPWSH PRGMTOC 2 - TEAYFE "
    Private Sub SumOne_WrtTEAYFE(ByRef RowFnd As Boolean,
                                 ByRef ComFnd As Boolean, ByRef Prtkin As Norneto.Lbprog.Kinrec,
                                 ByRef K As Byte, ByRef RstRslt As ADODB.Recordset, ByRef Eisf(,) As Integer,
                                 ByRef Apods() As Integer, ByRef Days() As Short, ByRef EarMhtr As String,
                                 ByRef Barea As Byte, ByRef Posost() As Integer, ByRef Prog() As String)

        ' Any call means the run and the current company have at least one contributing row.
        RowFnd = True
        ComFnd = True
        Posost(0) = Prtkin.Kposost(I, 0)
        Posost(1) = Prtkin.Kposost(I, 1)
        Barea = Prtkin.Kbarea(I)
        ' EariMhtr is read in 10-character slots per fund index; for I = 2, characters 21 to 29
        ' are taken and zero-padded to 9.
        EarMhtr = New String("0", 9 - Len(Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, I * 10 + 1, 9))))
        EarMhtr = EarMhtr & Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, I * 10 + 1, 9))

        ' Columns 5 to 9 are never chosen here; they are reserved for remaining days, Kprim,
        ' Kaxia, Kisol and the KepidAxia amounts outside KepTakt 1.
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
            Case 9
                K = 11
            Case 10
                K = 12
            Case 11
                K = 13
        End Select

        Dim J As Byte
        Dim dRow As Integer = 0

        Prog(K) = Prtkin.ProgCode

        ' Pay type 8 replaces its column with one net amount; all other types accumulate.
        If Prtkin.Kapod <> 8 Then
            ' Each KdtAsth entry is divided by 10 and rounded before summing; 30 and 20 give 3 + 2
            ' = 5 days.
            dRow = RoundNum(Prtkin.KdtAsth(0) / 10, 0) + RoundNum(Prtkin.KdtAsth(1) / 10, 0) +
                    RoundNum(Prtkin.KdtAsth(2) / 10, 0) + RoundNum(Prtkin.KdtAsth(3) / 10, 0) +
                    RoundNum(Prtkin.KdtAsth(4) / 10, 0) + RoundNum(Prtkin.KdtAsth(5) / 10, 0)

            If dRow <> 0 Then
                'ta ypoloipa days sthn katigoria 5
                Days(5) = CShort(Days(5) + dRow)
                Apods(5) = Apods(5) + Prtkin.Kaxia3 + Prtkin.Kepidoma

                For J = 0 To 28
                    ' Sub-amounts whose type character (positions 2 to 30 of Kstype) is Α are left
                    ' out of the totals.
                    If Mid(Prtkin.Kstype, J + 2, 1) <> "Α" Then
                        Apods(5) = Apods(5) + Prtkin.Ksposo(J, 1)
                    End If
                Next

                ' Assigned, not added, so only the last row with such days sets column 5's
                ' contributions.
                Eisf(5, 0) = Prtkin.KergazAx(I, 1)
                Eisf(5, 1) = Prtkin.KergodAx(I, 1)
            End If

            ' Days for columns 0, 10 and 11 are overwritten, not added. With Kdays 25 and dRow 5,
            ' the column gets 20 and column 5 gains 5.
            If K = 0 Or K = 10 Or K = 11 Then
                Days(K) = CShort(Prtkin.Kdays - dRow)
            End If

            Apods(K) = Apods(K) + Prtkin.Kmisthos + Prtkin.KprosDoro

            For J = 0 To 28
                If Mid(Prtkin.Kstype, J + 2, 1) <> "Α" Then
                    Apods(K) = Apods(K) + Prtkin.Ksposo(J, 0)
                End If

                ' Only the first 12 Kaxia values exist, so they are summed only while J is 11 or
                ' less.
                If J <= 11 Then Apods(7) = Apods(7) + Prtkin.Kaxia(J)

                ' The five KepidAxia amounts go to the pay-type column when KepTakt is 1, and
                ' otherwise to column 9.
                If J <= 4 Then
                    If Prtkin.KepTakt(J) = 1 Then
                        Apods(K) = Apods(K) + Prtkin.KepidAxia(J)
                    Else
                        Apods(9) = Apods(9) + Prtkin.KepidAxia(J)
                    End If
                End If
            Next

            Apods(6) = Apods(6) + Prtkin.Kprim

            Apods(8) = Apods(8) + Prtkin.Kisol

            Eisf(K, 0) = Eisf(K, 0) + Prtkin.KergazAx(I, 0)
            Eisf(K, 1) = Eisf(K, 1) + Prtkin.KergodAx(I, 0)
        Else
            ' This value and the two contributions below overwrite any earlier value in the
            ' column.
            Apods(K) = Prtkin.Kanadrom - Prtkin.KanNoEisf

            Eisf(K, 0) = Prtkin.KergazAx(I, 0)
            Eisf(K, 1) = Prtkin.KergodAx(I, 0)
        End If

    End Sub
#End Region

End Class
