' Exports one month's payroll records as fixed-width text files, one file per company, with one
' line for each non-zero amount slot of each employee. WrtOldEDOEAP reads the records in company
' and employee order. For each record whose monthly fund code is in the GetTameia list and has
' non-zero contributions, SumOne_WrtOldEDOEAP adds its earnings, contributions and days into
' twenty slots passed by reference. When the employee changes, WrtOne_WrtOldEDOEAP writes the
' finished employee's slots and clears them. When the company changes, Transfer_WrtOldEDOEAP
' closes the file, or the file is deleted if no row went into it.
Imports ADODB

Partial Public Class PrtTam
    Inherits System.Windows.Forms.Form

#Region "Procedures"
#Region "WrtOldEDOEAP"
    ''' <summary>
    ''' Asf and AAsf hold the current employee's earnings and contributions per slot, and Day holds
    ''' the days. Only WrtOne_WrtOldEDOEAP empties them, after writing. Pos keeps the matched month
    ''' index for the fund code written on output.
    ''' </summary>
    Private Sub WrtOldEDOEAP()
        Dim Prtkin As New Kinrec
        Dim L, K, Pos As Byte
        Dim TamFnd As Boolean
        Dim RstRslt As New Recordset
        Dim Tames(99), EpitameAp(99) As String
        Dim ApodAp(99) As Byte
        Dim Impd(99) As Integer
        Dim CcodeCur As String
        Dim J As Byte
        Dim CcodeFl As String
        Dim RowFnd As Boolean
        Dim ComFnd As Boolean
        Dim Day(19) As Short
        Dim Asf(19), AAsf(19) As Integer

        Prtkin.Initialize()
        On Error GoTo Err
        CcodeFl = ""
        CcodeCur = ""
        RowFnd = False
        ComFnd = False
        For I = 0 To 19
            Day(I) = 0
            Asf(I) = 0
            AAsf(I) = 0
        Next
        ' Only Tames is read below, to match the monthly fund codes.
        GetTameia(Tames, EpitameAp, ApodAp, Impd)

        ' The helpers read the name, fund, Eidik and Cepon columns by offset from the end (Count-6
        ' to Count-1), so the column order here must stay in step with those offsets.
        Sql = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod," _
            & "Ergaz.Eepon,Ergaz.Eonoma,Ergaz.EonomPat,Ergaz.EariMhtr," _
            & "(Select Cline From Codes Where Ccode='01' + Ergaz.Eeidik) As Eidik," _
            & "Company.Cepon " _
            & "From (Kins " _
            & "Inner Join Ergaz On Ergaz.Ccode=Kins.Ccode And Ergaz.Ecode=Kins.Ecode) " _
            & "Inner Join Company On Company.Ccode=Kins.Ccode " _
            & "Where Kins.OthPrg=0 And Kins.Kapod In (0,1,2,3,6,8) And Kins.Ketos=" & Val(Etos.Text) _
            & " And Kins.Kmonth=" & Val(Mon(0).Text)

        ' When SqlComp is empty the range filters below are built; otherwise SqlComp alone
        ' supplies the extra conditions.
        If SqlComp = "" Then 'SqlComp:ΣΥΜΠΕΡΙΛΑΜΒΑΝΕΙ ΚΑΙ ΤΑ WHERE & AND

            ' Quotes in each bound are doubled before concatenation. The Kypo range sits inside
            ' this branch, so it applies only together with a Ccode filter.
            If Trim(C(0)) <> "" Or Trim(C(1)) <> "" Or Trim(C(2)) <> "" Then
                Sql &= " And Kins.Ccode>='" & Replace(C(0), "'", "''") & "' And Kins.Ccode<='" & Replace(C(1), "'", "''") & "'"
                ' Ten asterisks in Ccode(2) mean no pattern, so the Like is skipped; the Kypo
                ' check uses four.
                If Ccode(2).Text <> New String("*", 10) Then
                    Sql &= " And Kins.Ccode Like '" & Replace(C(2), "'", "''") & "'"
                End If
                If Trim(Y(0)) <> "" Or Trim(Y(1)) <> "" Or Trim(Y(2)) <> "" Then
                    Sql &= " And Kins.Kypo>='" & Replace(Y(0), "'", "''") & "' And Kins.Kypo<='" & Replace(Y(1), "'", "''") & "'"
                    If Ycode(2).Text <> New String("*", 4) Then
                        Sql &= " And Kins.Kypo Like '" & Replace(Y(2), "'", "''") & "'"
                    End If
                End If
            End If

            If Trim(E(0)) <> "" Or Trim(E(1)) <> "" Or Trim(E(2)) <> "" And E(2) <> New String("*", 10) Then
                Sql &= " And Kins.Ecode>='" & Replace(E(0), "'", "''") & "' And Kins.Ecode<='" & Replace(E(1), "'", "''") & "'"
                If Ecode(2).Text <> New String("*", 10) Then
                    Sql &= " And Kins.Ecode Like '" & Replace(E(2), "'", "''") & "'"
                End If
            End If

        Else
            Sql &= SqlComp
        End If

        ' Index 9 leaves Kapod unfiltered; any other index is used as the Kapod value itself.
        If Apod.SelectedIndex <> 9 Then Sql &= " And Kapod=" & Apod.SelectedIndex

        ' The grouping below depends on this order, which keeps each employee's records together
        ' and each company's employees together.
        Sql &= " Order By Kins.Ccode,Kins.Ecode"

        RstRslt.Open(Sql, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)

        If RstRslt.RecordCount > 0 Then 'ΕΠΙΛΕΓΗΚΑΝ  ΕΓΓΡΑΦΕΣ
            RstRslt.MoveFirst()
            Do While True
                ' An employee change is detected on both Ecode and Ccode, so equal employee codes
                ' in different companies still split. This runs before the company check, so the
                ' rows go into the previous company's file while it is still open.
                If CcodeCur <> "" And (CcodeCur <> RstRslt.Fields(1).Value Or CcodeFl <> RstRslt.Fields(0).Value) And ComFnd = True Then
                    WrtOne_WrtOldEDOEAP(RstRslt, L, Asf, AAsf, Day, Pos)
                End If
                ' A file opens on the first record and at every company change. The previous
                ' company's file is deleted when it wrote no row.
                If CcodeFl = "" Or CcodeFl <> RstRslt.Fields(0).Value Then
                    If ComFnd = True Then
                        Transfer_WrtOldEDOEAP(ComFnd)
                    ElseIf CcodeFl <> "" Then
                        FileClose(1) : Kill(FlExtName)
                    End If
                    ' The name is C:\ plus the first ten characters of Cepon, the month padded to
                    ' two digits (3 becomes 03) and the Etos text.
                    FlExtName = "C:\" & Mid(RstRslt.Fields(RstRslt.Fields.Count - 1).Value, 1, 10) _
                        & IIf(Val(Mon(0).Text) <= 9, "0" & Trim(Mon(0).Text), Mon(0).Text) _
                        & Etos.Text
                    ' When GetFile returns False the export stops at out, which only closes the
                    ' recordset.
                    If GetFile(RstRslt.Fields(0).Value, "") = False Then GoTo out
                    FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)
                End If
                CcodeFl = RstRslt.Fields(0).Value
                CcodeCur = RstRslt.Fields(1).Value
                Prtkin.Ccode = RstRslt.Fields(0).Value
                Prtkin.Ecode = RstRslt.Fields(1).Value
                Prtkin.Ketos = RstRslt.Fields(2).Value
                Prtkin.Kmonth = RstRslt.Fields(3).Value
                Prtkin.Kapod = RstRslt.Fields(4).Value
                LoadKinKin(Prtkin, False, True, True, False, False, False, False, False)
                TamFnd = False
                ' Only the first month whose code is in Tames and has non-zero contribution values
                ' is summed, so a record adds to the slots at most once.
                For I = 0 To 11 'ΟΙ 1-12 ΜΗΝΕΣ
                    For J = 0 To 99
                        If Prtkin.KtamCod(I) = Tames(J) And Trim(Prtkin.KtamCod(I)) <> "" _
                            And Prtkin.KergazAx(I, 0) + Prtkin.KergodAx(I, 0) _
                            + Prtkin.KergazAx(I, 1) + Prtkin.KergodAx(I, 1) <> 0 Then
                            Pos = I
                            SumOne_WrtOldEDOEAP(Day, K, RowFnd, ComFnd, TamFnd, _
                                                Prtkin, L, Asf, AAsf)
                            Exit For 'ΤΟ TAMΕΙΟ ΜΑΣ ΒΡΕΘΗΚΕ & ΕΡΓΑΖΟΜΕΝΟΣ . ΣΕ ΚΑΠΟΙΟΝ ΜΗΝΑ
                            'ΎΠΑΡΧΕΙ ΚΑΙ ΜΟΝΟΝ ΑΥΤΟ ΘΑ ΣΟΥΜΑΡΙΣΤΗ Ο,ΤΙ ΧΡΕΙΑΖΕΤΑΙ Ο ΕΡΓΑΖΟΜΕΝΟΣ ΘΑ ΣΥΜΠΕΡΑΙΛΗΦΘΗ
                            'ΣΤΟ ΑΡΧΕΙΟ ΕΑΝ ΑΥΤΟ ΔΕΝ ΦΑΙΝΕΤΑΙ ΣΤΑ 12 ΑΛΛΑ & ΣΕ ΑΛΛΟΥ.
                        End If
                    Next
                    ' The Exit For above leaves only the inner loop; this one ends the month
                    ' search.
                    If TamFnd = True Then Exit For
                Next
                RstRslt.MoveNext()
                If RstRslt.EOF = True Then Exit Do
            Loop
            ' After the last record the final employee is still pending, so it is written and the
            ' file closed. A company with no written row has its file deleted instead.
            If ComFnd = True Then
                WrtOne_WrtOldEDOEAP(RstRslt, L, Asf, AAsf, Day, Pos)
                Transfer_WrtOldEDOEAP(ComFnd)
            Else
                FileClose(1)
                Kill(FlExtName)
            End If
        End If

        ' RowFnd stays False when no record matched a fund, including when the query returns
        ' nothing.
        If RowFnd = False Then
            FileClose(1)
            ErrMess(18, "", "", 0)
        End If

        GoTo out
' After reporting the error and closing file 1, control falls through to out.
Err:    MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        FileClose(1)
out:    If RstRslt.State <> ObjectStateEnum.adStateClosed Then RstRslt.Close()
        RstRslt = Nothing
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Sets all three found flags and picks slot K from Kapod. The query admits only the six Kapod
    ''' values handled here, so K is always assigned. Slots 0 to 11 are months, 12 to 16 the other
    ''' Kapod kinds, and 17 to 19 take the shares split off below.
    ''' </summary>
    Private Sub SumOne_WrtOldEDOEAP(ByRef Days() As Short, ByRef K As Byte, _
            ByRef RowFnd As Boolean, ByRef ComFnd As Boolean, ByRef TamFnd As Boolean, _
            ByRef Prtkin As Kinrec, ByRef M As Byte, ByRef Apods() As Integer, _
            ByRef Eisf() As Integer)

        RowFnd = True
        ComFnd = True
        TamFnd = True
        Select Case Prtkin.Kapod
            Case 0 : K = Prtkin.Kmonth - 1 'ΟΛΟΚΛΗΡΗ ΜΕΙΟΣΗ
            Case 1 : K = 12 'ΕΚΤΟΣ ΕΓΚΑΤ.&ΒΛΑΒ.
            Case 2 : K = 16 'ΔΙΟΙΚΗΤΙΚΗ
            Case 3 : K = 13 'ΜΕΙΩΜΕΝΟΣ ΕΒΔΟΜΑΔΙΑΙΟΣ
            Case 6 : K = 15 'ΑΠΕΡΓΙΑ
            Case 8 : K = 14 'ΛΥΟΜΕΝΩΝ ΣΥΜΒΑΣΕΩΝ
        End Select
        Dim Misthos, Epid As Integer
        Epid = 0
        Misthos = 0

        If Prtkin.Kapod <> 8 Then

            ' Days are counted only for month slots; other slots are written as 00.
            If K <= 11 Then Days(K) += Prtkin.Kdays
            Epid = Epid + Prtkin.Kmisthos + Prtkin.KprosDoro + Prtkin.Kaxia3 + Prtkin.Kepidoma _
                   + Prtkin.Kprim + Prtkin.Kisol

            ' Epid totals the fixed amounts above, both Ksposo columns of the 29 entries whose
            ' Kstype character at M+2 differs from the literal, Kaxia 0 to 11 and KepidAxia 0 to
            ' 4. Misthos takes Kaxia 1 to 4 and 8 to 11, which are also in Epid.
            For M = 0 To 28 'ΟΛΕΣ ΤΙΣ ΕΠΙΔΟΜΑΤΙΚΕΣ ΓΡΑΜΜΟΥ ΓΙΑ ΓΡΗΓΟΡΟ
                If Mid(Prtkin.Kstype, M + 2, 1) <> "Α" Then
                    Epid += Prtkin.Ksposo(M, 0) + Prtkin.Ksposo(M, 1)
                End If
                If M <= 11 Then Epid += Prtkin.Kaxia(M)
                If (M >= 1 And M <= 4) Or (M >= 8 And M <= 11) Then Misthos += Prtkin.Kaxia(M)
                If M <= 4 Then Epid += Prtkin.KepidAxia(M)
            Next
            ' These are the slot 17 to 19 totals before this record, so only what this record adds
            ' to them is taken out of slot K.
            Dim SumAp As Integer = Apods(17) + Apods(18) + Apods(19)
            Dim SumEi As Integer = Eisf(17) + Eisf(18) + Eisf(19)
            If Prtkin.Kprim <> 0 Then 'ΠΡΩΤΟΚ. ΣΤΑ ΕΠΙΔΟΜΑΤΙΚΕΣ ΤΗΣ ΓΕΝΙΚΗΣ
                Apods(17) = Apods(17) + Prtkin.Kprim
                ' Contributions are split in proportion to the share of Epid and rounded to whole
                ' units: with contributions 200, Epid 1000 and Kprim 100, slot 17 gets 20.
                Eisf(17) += RoundNum((Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) _
                                * (Prtkin.Kprim / Epid), 0)
            End If
            If Prtkin.Kisol <> 0 Then 'ΙΣΟΛ. ΟΙΚΟΓΕΝ. ΣΤΑ ΕΠΙΔΟΜΑΤΙΚΕΣ ΤΗΣ ΓΕΝΙΚΗΣ
                Apods(19) = Apods(19) + Prtkin.Kisol
                Eisf(19) += RoundNum((Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) _
                                * (Prtkin.Kisol / Epid), 0)
            End If
            If Misthos <> 0 Then 'ΜΗΣΘΟΣ ΣΤΑ ΕΠΙΔΟΜΑΤΙΚΕΣ ΤΗΣ ΓΕΝΙΚΗΣ
                Apods(18) += Misthos
                Eisf(18) += RoundNum((Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) _
                                * (Misthos / Epid), 0)
            End If

            ' The general slot keeps the earnings left after this record's shares in slots 17 to 19.
            ' For a record with Epid 1000, Kprim 100 and Misthos 600, slot K gets 300.
            Apods(K) = Apods(K) + Epid - (Apods(17) + Apods(18) + Apods(19) - SumAp)
            ' With contributions 200, Epid 1000, Kprim 100 and Misthos 600, slots 17 and 18 get 20
            ' and 120, and slot K gets 60.
            Eisf(K) = Eisf(K) + Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1) _
                - (Eisf(17) + Eisf(18) + Eisf(19) - SumEi)

        Else
            ' For Kapod 8 the slot is overwritten, not added to, so only the employee's last such
            ' record remains.
            Apods(K) = Prtkin.Kanadrom - Prtkin.KanNoEisf
            Eisf(K) = Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)
        End If
    End Sub

    ''' <summary>
    ''' Runs while the recordset is on the next employee's record or at EOF. It steps back one
    ''' record to read the finished employee's fields and steps forward again at the end.
    ''' </summary>
    Private Sub WrtOne_WrtOldEDOEAP(ByRef RstRslt As Recordset, ByRef M As Byte, _
            ByRef Apods() As Integer, ByRef Eisf() As Integer, ByRef Days() As Short, ByRef Pos As Byte)

        If RstRslt.EOF = True Then
            RstRslt.MoveLast()
        Else : RstRslt.MovePrevious()
        End If
        For M = 0 To 19
            Lin = ""
            If Eisf(M) <> 0 Or Apods(M) <> 0 Then
                ' The code is the five characters at Pos*10+1 of EariMhtr, read as ten-character
                ' entries per month; a four-character code gets a leading zero.
                Lin = Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, Pos * 10 + 1, 5))
                If Len(Lin) = 4 Then Lin = "0" & Lin 'ΑΡΙΘΜΗΤΙΚΟ ΤΑΜΕΙΟΥ
                Lin &= "-00"
                Dim FullName As String
                FullName = Trim(RstRslt.Fields(RstRslt.Fields.Count - 6).Value) & " " _
                           & Trim(RstRslt.Fields(RstRslt.Fields.Count - 5).Value) & " " _
                           & Trim(RstRslt.Fields(RstRslt.Fields.Count - 4).Value)
                If Len(FullName) > 30 Then FullName = Strings.Left(FullName, 30)
                ' Layout: 5-character code, "-00", name cut or padded to 30, earnings and
                ' contributions each zero-padded to 15, a 2-digit slot code, 2-digit days, two
                ' spaces, up to 15 characters of Eidik, then spaces up to 119 characters.
                Lin &= FullName & New String(" ", 30 - Len(FullName)) 'ΟΝΟΜΑΤΕΠΩΝΥΜΟ-ΠΑΤΡΩΝΥΜΟ
                Wstr = Format(Apods(M), "########0")
                If Len(Wstr) < 15 Then Wstr = New String("0", 15 - Len(Wstr)) & Wstr
                Lin &= Wstr
                Wstr = Format(Eisf(M), "########0")
                If Len(Wstr) < 15 Then Wstr = New String("0", 15 - Len(Wstr)) & Wstr
                Lin &= Wstr
                ' Slots 0 to 11 are written as 01 to 12, slots 12 to 18 as 13 to 19, and slot 19
                ' as 21.
                Select Case M
                    Case Is <= 11 : Lin &= IIf(M + 1 <= 9, "0" & M + 1, CStr(M + 1))
                    Case 19 : Lin &= "21"
                    Case Else : Lin &= CStr(M + 1)
                End Select
                Wstr = Format(Days(M), "#0")
                If Len(Wstr) < 2 Then Wstr = New String("0", 2 - Len(Wstr)) & Wstr
                Lin = Lin & Wstr & "  "
                Lin &= Strings.Left(RstRslt.Fields(RstRslt.Fields.Count - 2).Value, 15)
                Lin &= New String(" ", 119 - Len(Lin))
                PrintLine(1, Lin)
            End If
        Next

        For I = 0 To 19
            Days(I) = 0
            Apods(I) = 0
            Eisf(I) = 0
        Next
        ' Returns to the record held at entry; at EOF, MoveLast followed by this call lands on EOF
        ' again.
        RstRslt.MoveNext()
    End Sub

    ''' <summary>
    ''' Clearing ComFnd means the next company's file is deleted unless a row is written to it.
    ''' </summary>
    Private Sub Transfer_WrtOldEDOEAP(ByRef ComFnd As Boolean)
        ' File 1 is closed here because the next company's file is opened under the same number.
        FileClose(1)
        ComFnd = False
        ErrMess(43, "", "", 0)
    End Sub
#End Region
#End Region
End Class
