' Builds one SQL query over Kins joined with Ergaz and Company for the year and month on the form,
' then reads the rows ordered by Ccode and Ecode in groups that share a Ccode. Each group is read
' twice. The first pass adds up each Ecode's rows through SumOne_PrtNewEDOEAP, and CatKin1 and
' FixSums close out each Ecode's totals. If CompRec was set, the cursor goes back to a saved
' bookmark and the group is printed between PrtFirst and PrtLast. The 24-row arrays and
' Synt1/Prov1 carry totals between calls and are zeroed whenever a new Ecode or group starts.
Partial Public Class PrtTam
    Inherits System.Windows.Forms.Form

    Private Sub PrtNewEDOEAP()
        Dim Kin As Kinrec
        Dim Sunt As Byte
        Dim Epw As Byte
        Dim SidEidos, SidPer, TmpEidos, TmpPer As String
        Dim Prt As New Lbprint
        Dim K1 As New ADODB.Recordset
        Dim MyBook As Object
        ' Filled by GetTameia; the matching loops below compare every one of these 100 entries
        ' against each of the 12 KtamCod slots.
        Dim MyFields(99) As String
        Dim MyFieldsNm(99) As String
        Dim MyTyp(99) As Byte
        Dim MyPos(99) As Integer
        Dim Apw As Byte
        Dim Acode As Byte
        Dim FirstRec, Prov1Tame, CompRec As Boolean
        Dim YSum, M, O As Integer
        Dim Sql2 As String
        ' Totals kept per Ecode in 24 rows by 2 columns, zeroed after each Ecode is closed out and
        ' again before the print pass.
        Dim All24(23, 1) As Short
        Dim EgprAll24(23, 1) As Integer
        Dim EgxpAll24(23, 1, 1) As Integer
        ' Four pairs that pick the path: FixSums runs when some index has both entries nonzero,
        ' and PrtOneSyn replaces PrtOne when any entry is nonzero.
        Dim Synt1(3) As Long
        Dim Prov1(3) As Long
        Dim Ipol As Byte
        Dim EgprBas(2) As Byte
        Dim EgprE0(2), EgprE1(2), EgprE3(2), EgprE4(2), EgprE5(2), EgprE6(2) As Integer
        Dim EgxpSAsf As Integer
        Dim AsfSyn, SqlTmp As String
        Dim EidikEx As Boolean

        On Error GoTo OnError

        Kin.Initialize()

        SidEidos = ""
        SidPer = ""
        FirstRec = False
        CompRec = False
        ' FrstTm is not a local variable; it is set to True before any group is read.
        FrstTm = True

        Ipol = 0

        GetTameia(MyFields, MyFieldsNm, MyTyp, MyPos)

        ' EidikEx is read right after this call to widen the Kapod list and to add rows from the
        ' previous period.
        AskDoro_PrtNewEDOEAP(EidikEx)

        ' Example: unchecked, EidikEx False, month 4 gives "(0,2,3,6,8,9)" and month 12 gives
        ' "(0,1,3,6,8,9)"; with EidikEx True every month gives "(0,1,2,3,6,8,9,10,11)". When
        ' checked, the list shrinks to "(9)" or "(9,10,11)".
        If PrtEidSkop.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            Sql2 = "(" & "0,1,2,3,6,8,9" & IIf(EidikEx, ",10,11)", ")")
            If Val(Mon(0).Text) = 4 And Not EidikEx Then Sql2 = "(0,2,3,6,8,9)"
            If Val(Mon(0).Text) = 12 And Not EidikEx Then Sql2 = "(0,1,3,6,8,9)"
        Else
            Sql2 = "(" & "9" & IIf(EidikEx, ",10,11)", ")")
            If Val(Mon(0).Text) = 4 And Not EidikEx Then Sql2 = "(9)"
            If Val(Mon(0).Text) = 12 And Not EidikEx Then Sql2 = "(9)"
        End If


        ' Fields 0 to 4 are read by index later, and EstProg and EendProg are reached as Count-25
        ' and Count-24 (indexes 5 and 6 of the 30 columns), so adding or dropping a column after
        ' them moves those indexes.
        Sql = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod," & _
              "Ergaz.EstProg,Ergaz.EendProg,Ergaz.EeidAsf,Ergaz.Eplhres,Ergaz.Efull,Ergaz.Eafm,Ergaz.EhmGenDt,Ergaz.EonomMht,Ergaz.Eamk,Ergaz.Egramgnos+Ergaz.Eyphk," & _
              "Company.Codos,Company.Cpolh,Company.Ctk,Company.CafmTayf,Company.Camt,Company.Yepon,Company.Yonoma,Company.Ypateras,Company.CnomMorf,Ergaz.Eepon,Ergaz.Eonoma,Ergaz.EonomPat," & _
              "Ergaz.EariMhtr,(Select Cline From Codes Where Ccode='01' + Ergaz.Eeidik) As Eidik,Company.Cepon " & _
              "From (Kins Inner Join Ergaz On Ergaz.Ccode=Kins.Ccode And Ergaz.Ecode=Kins.Ecode) Inner Join Company On Company.Ccode=Kins.Ccode Where " & _
              "Kins.OthPrg=0 And ((Kins.Kapod In " & Sql2 & " And Kins.Ketos=" & Val(Etos.Text) & " And Kins.Kmonth=" & Val(Mon(0).Text) & ")"
        ' With EidikEx, month 1 also pulls December of the previous year and month 5 pulls April
        ' of the same year, limited to the codes shown.
        If EidikEx Then
            If PrtEidSkop.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                If Val(Mon(0).Text) = 1 Then Sql = Sql & " Or (Kins.Ketos=" & Val(Etos.Text) - 1 & " And Kins.Kmonth=12 And Kins.Kapod In (2,11))"
                If Val(Mon(0).Text) = 5 Then Sql = Sql & " Or (Kins.Ketos=" & Val(Etos.Text) & " And Kins.Kmonth=4 And Kins.Kapod In (1,10))"
            Else
                If Val(Mon(0).Text) = 1 Then Sql = Sql & " Or (Kins.Ketos=" & Val(Etos.Text) - 1 & " And Kins.Kmonth=12 And Kins.Kapod In (11))"
                If Val(Mon(0).Text) = 5 Then Sql = Sql & " Or (Kins.Ketos=" & Val(Etos.Text) & " And Kins.Kmonth=4 And Kins.Kapod In (10))"
            End If
        End If
        ' Closes the bracket opened before Kins.Kapod, so the added Or branches stay inside the
        ' OthPrg=0 condition.
        Sql = Sql & ")"

        ' A non-empty SqlComp replaces the company and Kypo range filters. The Kypo range is only
        ' added when a company range was given.
        If SqlComp = "" Then
            If Trim(C(0)) <> "" Or Trim(C(1)) <> "" Or Trim(C(2)) <> "" Then
                Sql = Sql & " And Kins.Ccode>='" & Replace(C(0), "'", "''") & "' And Kins.Ccode<='" & Replace(C(1), "'", "''") & "'"
                ' Ten asterisks in the pattern box mean no Like filter.
                If Ccode(2).Text <> New String("*", 10) Then Sql = Sql & " And Kins.Ccode Like '" & Replace(C(2), "'", "''") & "'"
                If Trim(Y(0)) <> "" Or Trim(Y(1)) <> "" Or Trim(Y(2)) <> "" Then
                    Sql = Sql & " And Kins.Kypo>='" & Replace(Y(0), "'", "''") & "' And Kins.Kypo<='" & Replace(Y(1), "'", "''") & "'"
                    If Ycode(2).Text <> New String("*", 4) Then Sql = Sql & " And Kins.Kypo Like '" & Replace(Y(2), "'", "''") & "'"
                End If
            End If
            If Trim(E(0)) <> "" Or Trim(E(1)) <> "" Or Trim(E(2)) <> "" And E(2) <> New String("*", 10) Then
                Sql = Sql & " And Kins.Ecode>='" & Replace(E(0), "'", "''") & "' And Kins.Ecode<='" & Replace(E(1), "'", "''") & "'"
                If Ecode(2).Text <> New String("*", 10) Then Sql = Sql & " And Kins.Ecode Like '" & Replace(E(2), "'", "''") & "'"
            End If
        Else
            Sql = Sql & SqlComp
        End If

        ' A non-empty SqlErg replaces the Ecode range filter in the same way.
        If SqlErg = "" Then
            If Trim(E(0)) <> "" Or Trim(E(1)) <> "" Or Trim(E(2)) <> "" And E(2) <> New String("*", 10) Then
                Sql = Sql & " And Kins.Ecode>='" & Replace(E(0), "'", "''") & "' And Kins.Ecode<='" & Replace(E(1), "'", "''") & "'"
                If Ecode(2).Text <> New String("*", 10) Then Sql = Sql & " And Kins.Ecode Like '" & Replace(E(2), "'", "''") & "'"
            End If
        Else
            Sql = Sql & SqlErg
        End If

        ' Index 9 adds no filter; any other index N gives "Kapod In (N)", and indexes 0, 1 and 2
        ' also add 9, 10 and 11. Example: index 1 gives " And Kapod In (1,10)".
        If Apod.SelectedIndex <> 9 Then Sql = Sql & " And Kapod In (" & Apod.SelectedIndex
        If Apod.SelectedIndex = 0 Then Sql = Sql & ",9"
        If Apod.SelectedIndex = 1 Then Sql = Sql & ",10"
        If Apod.SelectedIndex = 2 Then Sql = Sql & ",11"
        If Apod.SelectedIndex <> 9 Then Sql = Sql & ")"

        ' The grouping loops depend on this order: a group ends when field 0 changes, and an Ecode
        ' ends when field 1 changes.
        Sql = Sql & " Order By Kins.Ccode,Kins.Ecode"

        ' A static cursor is needed here because RecordCount, Bookmark and MovePrevious are used
        ' below.
        K1.Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If K1.RecordCount > 0 Then
            SidEidos = ""
            FirstRec = False

            K1.MoveFirst()

            ' The print window opens before it is known whether anything will print; it is closed
            ' again below if FirstRec stays False.
            Prt.MdiParent = Main
            Prt.Show()
            Prt.InitTitles("", "")

            Do
                YSum = 0
                M = 0
                O = 0


                CompRec = False

                ' Saved so the print pass can reread this group from its first row.
                MyBook = K1.Bookmark
                SidPer = ""
                Do
                    ' When the Ecode changes and the previous Ecode had Prov1Tame set, its totals
                    ' are finished before the new row is loaded.
                    If SidPer <> "" And SidPer <> Trim(K1.Fields(1).Value) And Prov1Tame Then
                        CatKin1(Kin, All24, EgprAll24, EgxpAll24, O, False)
                        If Synt1(0) <> 0 And Prov1(0) <> 0 Or Synt1(1) <> 0 And Prov1(1) <> 0 Or Synt1(2) <> 0 And Prov1(2) <> 0 Or Synt1(3) <> 0 And Prov1(3) <> 0 Then
                            FixSums_PrtNewEDOEAP(Kin, O, EgxpAll24, EgprAll24, EgprBas, EgprE0, EgprE1, EgprE3, EgprE4, EgprE5, EgprE6, EgxpSAsf, Synt1, Prov1)
                        End If
                        For I = 0 To 23
                            All24(I, 0) = 0 : EgprAll24(I, 0) = 0 : EgxpAll24(I, 0, 0) = 0 : EgxpAll24(I, 1, 0) = 0
                            All24(I, 1) = 0 : EgprAll24(I, 1) = 0 : EgxpAll24(I, 0, 1) = 0 : EgxpAll24(I, 1, 1) = 0
                            If I <= 3 Then Synt1(I) = 0 : Prov1(I) = 0
                        Next
                    End If

                    SidEidos = Trim(K1.Fields(0).Value)
                    SidPer = Trim(K1.Fields(1).Value)
                    Kin.Ccode = K1.Fields(0).Value
                    Kin.Ecode = K1.Fields(1).Value
                    Kin.Ketos = K1.Fields(2).Value
                    Kin.Kmonth = K1.Fields(3).Value
                    Kin.Kapod = K1.Fields(4).Value

                    LoadKinKin(Kin, False, True, True, False, False, False, False, False)

                    ' Turns the stored eight-character values into two, two and four characters
                    ' joined by slashes; for example "12345678" becomes "12/34/5678".
                    If Kin.ProgCode = "0001" Then
                        Kin.Kprog(0) = Mid(K1.Fields(K1.Fields.Count - 25).Value, 1, 2) & "/" & Mid(K1.Fields(K1.Fields.Count - 25).Value, 3, 2) & "/" & Mid(K1.Fields(K1.Fields.Count - 25).Value, 5, 4)
                        Kin.Kprog(1) = Mid(K1.Fields(K1.Fields.Count - 24).Value, 1, 2) & "/" & Mid(K1.Fields(K1.Fields.Count - 24).Value, 3, 2) & "/" & Mid(K1.Fields(K1.Fields.Count - 24).Value, 5, 4)
                    End If

                    Prov1Tame = False
                    Epw = 0
                    For I = 0 To 11
                        For Apw = 0 To 99
                            If Kin.KtamCod(I) = MyFields(Apw) And Trim(Kin.KtamCod(I)) <> "" And (Kin.KergazAx(I, 0) + Kin.KergodAx(I, 0) + Kin.KergazAx(I, 1) + Kin.KergodAx(I, 1)) <> 0 Then
                                Acode = I
                                SumOne_PrtNewEDOEAP(Epw, YSum, M, O, EgprAll24, EgxpAll24, SqlTmp, TmpEidos, All24, Kin, Sunt, FirstRec, Prov1Tame, CompRec, TmpPer, AsfSyn, Synt1, Prov1)
                                Epw = Epw + 1
                                If Epw >= 2 Then Exit For
                            End If
                        Next Apw
                    Next I
                    ' The pass stops at EOF or at the first row of the next Ccode, so the cursor
                    ' is already placed for the next outer iteration.
                    K1.MoveNext()
                    If Not K1.EOF Then
                        If SidEidos <> Trim(K1.Fields(0).Value) Then Exit Do
                    End If
                Loop Until K1.EOF

                ' Closes out the last Ecode of the group, which the change test above never
                ' reaches.
                CatKin1(Kin, All24, EgprAll24, EgxpAll24, O, False)
                If Synt1(0) <> 0 And Prov1(0) <> 0 Or Synt1(1) <> 0 And Prov1(1) <> 0 Or Synt1(2) <> 0 And Prov1(2) <> 0 Or Synt1(3) <> 0 And Prov1(3) <> 0 Then
                    FixSums_PrtNewEDOEAP(Kin, O, EgxpAll24, EgprAll24, EgprBas, EgprE0, EgprE1, EgprE3, EgprE4, EgprE5, EgprE6, EgxpSAsf, Synt1, Prov1)
                End If

                ' Groups where CompRec stays False print nothing; the outer loop goes straight on
                ' from the next group's first row.
                If CompRec Then
                    SidPer = ""
                    ' Rewinds to the group's first row. The first pass left totals behind, so the
                    ' arrays are zeroed before printing.
                    K1.Bookmark = MyBook
                    PrtFirst_PrtNewEDOEAP(Prt, K1, YSum, M, O)
                    For I = 0 To 23
                        All24(I, 0) = 0 : EgprAll24(I, 0) = 0 : EgxpAll24(I, 0, 0) = 0 : EgxpAll24(I, 1, 0) = 0
                        All24(I, 1) = 0 : EgprAll24(I, 1) = 0 : EgxpAll24(I, 0, 1) = 0 : EgxpAll24(I, 1, 1) = 0
                        If I <= 3 Then Synt1(I) = 0 : Prov1(I) = 0
                    Next
                    Do
                        ' The cursor steps back one row (MoveLast at EOF) before the previous
                        ' Ecode is printed. PrtOne is used only when all eight Synt1/Prov1 entries
                        ' are zero.
                        If SidPer <> "" And SidPer <> Trim(K1.Fields(1).Value) And Prov1Tame Then
                            If K1.EOF Then K1.MoveLast() Else K1.MovePrevious()
                            If Synt1(0) = 0 And Prov1(0) = 0 And Synt1(1) = 0 And Prov1(1) = 0 And Synt1(2) = 0 And Prov1(2) = 0 And Synt1(3) = 0 And Prov1(3) = 0 Then
                                PrtOne_PrtNewEDOEAP(Prt, K1, Kin, Ipol, EgprAll24, EgxpAll24, SqlTmp, EidikEx, TmpEidos, Acode, All24, TmpPer, AsfSyn, O)
                            Else
                                PrtOneSyn_PrtNewEDOEAP(Prt, K1, Kin, Ipol, EgxpAll24, EgprAll24, EgprBas, EgprE0, EgprE1, EgprE3, EgprE4, EgprE5, EgprE6, SqlTmp, TmpEidos, EgxpSAsf, All24, Acode, EidikEx, Synt1, Prov1)
                            End If
                        End If

                        SidPer = Trim(K1.Fields(1).Value)
                        Kin.Ccode = K1.Fields(0).Value
                        Kin.Ecode = K1.Fields(1).Value
                        Kin.Ketos = K1.Fields(2).Value
                        Kin.Kmonth = K1.Fields(3).Value
                        Kin.Kapod = K1.Fields(4).Value

                        LoadKinKin(Kin, False, True, True, True, False, False, False, False)

                        If Kin.ProgCode = "0001" Then
                            Kin.Kprog(0) = Mid(K1.Fields(K1.Fields.Count - 25).Value, 1, 2) & "/" & Mid(K1.Fields(K1.Fields.Count - 25).Value, 3, 2) & "/" & Mid(K1.Fields(K1.Fields.Count - 25).Value, 5, 4)
                            Kin.Kprog(1) = Mid(K1.Fields(K1.Fields.Count - 24).Value, 1, 2) & "/" & Mid(K1.Fields(K1.Fields.Count - 24).Value, 3, 2) & "/" & Mid(K1.Fields(K1.Fields.Count - 24).Value, 5, 4)
                        End If

                        Prov1Tame = False
                        Epw = 0
                        For I = 0 To 11
                            For Apw = 0 To 99
                                If Kin.KtamCod(I) = MyFields(Apw) And Trim(Kin.KtamCod(I)) <> "" And (Kin.KergazAx(I, 0) + Kin.KergodAx(I, 0) + Kin.KergazAx(I, 1) + Kin.KergodAx(I, 1)) <> 0 Then
                                    Acode = I
                                    SumOne_PrtNewEDOEAP(Epw, YSum, M, O, EgprAll24, EgxpAll24, SqlTmp, TmpEidos, All24, Kin, Sunt, FirstRec, Prov1Tame, CompRec, TmpPer, AsfSyn, Synt1, Prov1)
                                    Epw = Epw + 1
                                    If Epw >= 2 Then Exit For
                                End If
                            Next Apw
                        Next I
                        K1.MoveNext()
                        If Not K1.EOF Then
                            If SidEidos <> Trim(K1.Fields(0).Value) Then Exit Do
                        End If
                    Loop Until K1.EOF

                    ' Prints the group's last Ecode, because no Ecode change follows it inside the
                    ' loop.
                    If Prov1Tame Then
                        If K1.EOF Then K1.MoveLast() Else K1.MovePrevious()
                        If Synt1(0) = 0 And Prov1(0) = 0 And Synt1(1) = 0 And Prov1(1) = 0 And Synt1(2) = 0 And Prov1(2) = 0 And Synt1(3) = 0 And Prov1(3) = 0 Then
                            PrtOne_PrtNewEDOEAP(Prt, K1, Kin, Ipol, EgprAll24, EgxpAll24, SqlTmp, EidikEx, TmpEidos, Acode, All24, TmpPer, AsfSyn, O)
                        Else
                            PrtOneSyn_PrtNewEDOEAP(Prt, K1, Kin, Ipol, EgxpAll24, EgprAll24, EgprBas, EgprE0, EgprE1, EgprE3, EgprE4, EgprE5, EgprE6, SqlTmp, TmpEidos, EgxpSAsf, All24, Acode, EidikEx, Synt1, Prov1)
                        End If
                    End If
                    PrtLast_PrtNewEDOEAP(K1, Prt, Ipol, CompRec)
                End If

            Loop Until K1.EOF
        End If

        ' FirstRec also stays False when the query returns no rows, so an empty result shows
        ' message 18 and closes the print window.
        If Not FirstRec Then
            FileClose(1)
            ErrMess(18, "", "", 0)
            Prt.Close()
            GoTo LabEnd
        End If

        ' Finishes the output at a page width of 80 characters.
        Prt.FixTitles(New String(" ", 80) & "|", 0, True)
        Prt.Initprint(80, 1, 0, 0, False, False, False, "", "", "")
        Prt.PictPages()

        GoTo LabEnd
' After the message, control falls through to LabEnd, so the recordset is cleaned up on both the
' normal and the error path.
OnError:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
LabEnd:
        ' The state is checked because an error can happen before Open succeeds.
        If K1.State <> ADODB.ObjectStateEnum.adStateClosed Then K1.Close()
        K1 = Nothing
        On Error GoTo 0
    End Sub
End Class
