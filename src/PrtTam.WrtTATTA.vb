Partial Public Class PrtTam
    Inherits System.Windows.Forms.Form

    Private Sub WrtTATTA()
        ' Days, Apods and Eisf are buckets indexed 0–5: 0–4 by pay type, 5 for KdtAsth days.
        ' Eisf's second index holds the KergazAx/KergodAx pairs of slots I, I+1 and I+2.
        Dim Prtkin As Kinrec, Rst1 As New ADODB.Recordset, Ncode(99) As String, Icode(99) As String
        Dim Area(99) As Byte, Arxeio(99) As Integer, ArShmer As String, ArMhtr As String, Tame As Byte
        Dim ComCod As String, Barea As Byte, ApodK As Byte, Eid As Byte, Days(5) As Short, Apods(5) As Integer
        Dim RowFnd As Boolean, ComFnd As Boolean, TamFnd As Boolean, Eisf(5, 5) As Integer

        ' Αναφορά Αποδοχών Τρόπος Απο Το Τεμάχιο
        Prtkin.Initialize()
        ' Runtime errors here or in the helper subs land at Leave_Forced, which shows the message
        ' and closes file 1.
        On Error GoTo Leave_Forced
        ComCod = ""
        ArShmer = ""
        TamFnd = False
        ComFnd = False
        For I = 0 To 5
            Days(I) = 0
            Apods(I) = 0
            Eisf(I, 0) = 0 : Eisf(I, 1) = 0 : Eisf(I, 2) = 0 : Eisf(I, 3) = 0 : Eisf(I, 4) = 0 : Eisf(I, 5) = 0
        Next I
        'Βρίσκω τους Υπαλλήλους με Δικαίωμα Τεμαχίου Και Φέρνω Στοιχεία Από Το Αρχείο ΤΕΜΑΧΙΩΝ
        GetTameia(Ncode, Icode, Area, Arxeio)
        ' Only pay types 0, 1, 2, 3, 6 and 8 are read, matching the cases SumOne_WrtTATTA maps.
        ' EariMhtr and Camt must stay the last two columns, because the helpers read them by
        ' position from the end.
        Sql = ("Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod,Ergaz.EariMhtr,Company.Camt " & _
               "From (Kins Inner Join Ergaz On Ergaz.Ccode=Kins.Ccode And Ergaz.Ecode=Kins.Ecode) " & _
               "Inner Join Company On Company.Ccode=Kins.Ccode " & _
               "Where Kins.OthPrg=0 And Kins.Kapod In (0,1,2,3,6,8) And Kins.Ketos=" & Val(Etos.Text) & " And Kins.Kmonth=" & Val(Mon(0).Text))
        ' Without SqlComp, the ranges come from the form. The Kypo range applies only when some
        ' company bound is set. Replace doubles quotes so that a quote in a code stays inside the
        ' literal.
        If SqlComp = "" Then
            If Trim(C(0)) <> "" Or Trim(C(1)) <> "" Or Trim(C(2)) <> "" Then
                Sql = Sql + " And Kins.Ccode>='" + Replace(C(0), "'", "''") + "' And Kins.Ccode<='" + Replace(C(1), "'", "''") + "'"
                If Ccode(2).Text <> StrDup(10, "*") Then Sql = Sql + " And Kins.Ccode Like '" + Replace(C(2), "'", "''") + "'"
                If Trim(Y(0)) <> "" Or Trim(Y(1)) <> "" Or Trim(Y(2)) <> "" Then
                    Sql = Sql + " And Kins.Kypo>='" + Replace(Y(0), "'", "''") + "' And Kins.Kypo<='" + Replace(Y(1), "'", "''") + "'"
                    If Ycode(2).Text <> StrDup(4, "*") Then Sql = Sql + " And Kins.Kypo Like '" + Replace(Y(2), "'", "''") + "'"
                End If
            End If
            ' And binds tighter than Or, so the not-all-stars check qualifies only the E(2) term.
            ' A non-blank E(0) or E(1) enables the range by itself.
            If Trim(E(0)) <> "" Or Trim(E(1)) <> "" Or Trim(E(2)) <> "" And E(2) <> StrDup(10, "*") Then
                Sql = Sql + " And Kins.Ecode>='" + Replace(E(0), "'", "''") + "' And Kins.Ecode<='" + Replace(E(1), "'", "''") + "'"
                If Ecode(2).Text <> StrDup(10, "*") Then Sql = Sql + " And Kins.Ecode Like '" + Replace(E(2), "'", "''") + "'"
            End If
        Else
            Sql = Sql + SqlComp
        End If
        ' Index 9 means every pay type; any other index is used as the Kapod value.
        If Apod.SelectedIndex <> 9 Then
            Sql = Sql & " And Kapod=" & Apod.SelectedIndex
        End If
        ' This ordering lets the loop detect a finished employee or company by comparing each
        ' record with the previous codes.
        Sql = Sql & " Order By Kins.Ccode,Kins.Ecode"

        ' A static cursor is needed because WrtOne_WrtTATTA steps back with MovePrevious and
        ' MoveLast.
        Rst1.Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If Rst1.RecordCount > 0 Then
            Rst1.MoveFirst()
            Do
                ' A change of employee or company means the previous employee is complete, so it
                ' is written before this record is summed. An empty ArShmer skips this on the
                ' first record.
                If ArShmer <> "" And (ArShmer <> Rst1.Fields(1).Value Or ComCod <> Rst1.Fields(0).Value) Then WrtOne_WrtTATTA(ArMhtr, Days, Apods, Eisf, Rst1, Eid, ApodK, Barea, Prtkin)
                'Check Diafores Etarias
                If ComCod = "" Or ComCod <> Rst1.Fields(0).Value Then
                    ' The previous company's file is closed or deleted before the next one is
                    ' opened on the same number 1.
                    If ComCod <> "" Then Transfer_WrtTATTA(ComFnd)
                    FlExtName = "C:\Feisf-El"
                    ' A False result from GetFile ends the whole run.
                    If Not GetFile(Rst1.Fields(0).Value, "") Then GoTo Leave
                    FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)
                End If
                ComCod = Rst1.Fields(0).Value : ArShmer = Rst1.Fields(1).Value
                Prtkin.Ccode = Rst1.Fields(0).Value : Prtkin.Ecode = Rst1.Fields(1).Value
                Prtkin.Ketos = Rst1.Fields(2).Value : Prtkin.Kmonth = Rst1.Fields(3).Value
                Prtkin.Kapod = Rst1.Fields(4).Value
                LoadKinKin(Prtkin, False, True, True, False, False, False, False, False)
                RowFnd = False
                ' Scans the 12 slots for the first one whose fund code is listed and whose four
                ' KergazAx/KergodAx amounts sum to nonzero. Only that slot is summed for the
                ' record.
                For I = 0 To 11
                    For Tame = 0 To 99
                        If Prtkin.KtamCod(I) = Ncode(Tame) And Trim(Prtkin.KtamCod(I)) <> "" And Prtkin.KergazAx(I, 0) + Prtkin.KergodAx(I, 0) + Prtkin.KergazAx(I, 1) + Prtkin.KergodAx(I, 1) <> 0 Then
                            SumOne_WrtTATTA(TamFnd, ComFnd, RowFnd, Barea, Prtkin, Rst1, ArMhtr, ApodK, Days, Apods, Eid, Eisf)
                            Exit For
                        End If
                    Next
                    If RowFnd Then Exit For
                Next I
                Rst1.MoveNext()
            Loop Until Rst1.EOF
            ' No following record triggers the last employee's write, so it is done here.
            If ComFnd Then WrtOne_WrtTATTA(ArMhtr, Days, Apods, Eisf, Rst1, Eid, ApodK, Barea, Prtkin)
            Transfer_WrtTATTA(ComFnd)
        End If
        ' TamFnd stays False when no record matched a fund code, so message 18 reports an empty
        ' run.
        If Not TamFnd Then
            FileClose(1)
            Call ErrMess(18, "", "", 0)
        End If
        GoTo Leave
Leave_Forced:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        FileClose(1)
Leave:
        If Rst1.State <> ADODB.ObjectStateEnum.adStateClosed Then Rst1.Close()
        Rst1 = Nothing
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' The caller passes TamFnd, ComFnd and RowFnd in a different order from these parameter names,
    ''' which changes nothing because all three are set True. K and M are the caller's ApodK and
    ''' Eid.
    ''' </summary>
    Private Sub SumOne_WrtTATTA(ByRef RowFnd As Boolean, ByRef ComFnd As Boolean, ByRef TamFnd As Boolean, ByRef Barea As Byte, ByRef Prtkin As Kinrec, ByRef RstRslt As ADODB.Recordset, ByRef ArMhtr As String, ByRef K As Byte, ByRef Days() As Short, ByRef Apods() As Integer, ByRef M As Byte, ByRef Eisf(,) As Integer)
        Dim ekxA As Integer, ekxB As Integer

        RowFnd = True : ComFnd = True : TamFnd = True
        ' Barea and ArMhtr are overwritten, so an employee's line uses the values from the last
        ' record summed.
        Barea = Prtkin.Kbarea(I)
        ' EariMhtr holds ten-character blocks per slot; for example, I = 2 reads characters 21–26.
        ArMhtr = Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 2).Value, I * 10 + 1, 6))
        'Find Apod And Put The Day`s There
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
        End Select
        ekxA = 0
        'Προσθέτω τα Δ΄ωρα Και Τις Απόδοχές
        ekxB = 0
        If Prtkin.Kapod = 8 Then GoTo Other

        ' Each KdtAsth value is divided by 10 and rounded before summing; for example, 30 and 20
        ' give 3 + 2 = 5 days.
        ekxA = RoundNum(Prtkin.KdtAsth(0) / 10, 0) + RoundNum(Prtkin.KdtAsth(1) / 10, 0) + RoundNum(Prtkin.KdtAsth(2) / 10, 0) + RoundNum(Prtkin.KdtAsth(3) / 10, 0) + RoundNum(Prtkin.KdtAsth(4) / 10, 0) + RoundNum(Prtkin.KdtAsth(5) / 10, 0)
        If ekxA Then
            Days(5) = Days(5) + ekxA
            Apods(5) = Apods(5) + Prtkin.Kaxia3 + Prtkin.Kepidoma
            For M = 0 To 28
                ' Ksposo entries count only when their Kstype flag (character M+2) is not "Α".
                ' Column 1 goes to bucket 5 and column 0 to the pay-type bucket.
                If Mid(Prtkin.Kstype, M + 2, 1) <> "Α" Then Apods(5) = Apods(5) + Prtkin.Ksposo(M, 1)
            Next M
            ' Bucket 5's contributions are assigned, not added, from column 1. The I+1 and I+2
            ' parts are set only while those indexes stay below 7.
            Eisf(5, 0) = Prtkin.KergazAx(I, 1) : Eisf(5, 1) = Prtkin.KergodAx(I, 1)
            If I + 1 < 7 Then Eisf(5, 2) = Prtkin.KergazAx(I + 1, 1) : Eisf(5, 3) = Prtkin.KergodAx(I + 1, 1)
            If I + 2 < 7 Then Eisf(5, 4) = Prtkin.KergazAx(I + 2, 1) : Eisf(5, 5) = Prtkin.KergodAx(I + 2, 1)
        End If

        ' Only bucket 0 collects days, less those moved to bucket 5; for example, Kdays 25 with
        ' ekxA 5 adds 20.
        If K = 0 Then Days(K) = Days(K) + Prtkin.Kdays - ekxA
        ekxB = ekxB + Prtkin.Kmisthos + Prtkin.KprosDoro + Prtkin.Kprim + Prtkin.Kisol
        For M = 0 To 28
            If Mid(Prtkin.Kstype, M + 2, 1) <> "Α" Then ekxB = ekxB + Prtkin.Ksposo(M, 0)
            If M < 12 Then ekxB = ekxB + Prtkin.Kaxia(M)
            If M < 5 Then ekxB = ekxB + Prtkin.KepidAxia(M)
        Next M
        Apods(K) = Apods(K) + ekxB
        Eisf(K, 0) = Eisf(K, 0) + Prtkin.KergazAx(I, 0) : Eisf(K, 1) = Eisf(K, 1) + Prtkin.KergodAx(I, 0)
        If I + 1 < 7 Then Eisf(K, 2) = Eisf(K, 2) + Prtkin.KergazAx(I + 1, 0) : Eisf(K, 3) = Eisf(K, 3) + Prtkin.KergodAx(I + 1, 0)
        If I + 2 < 7 Then Eisf(K, 4) = Eisf(K, 4) + Prtkin.KergazAx(I + 2, 0) : Eisf(K, 5) = Eisf(K, 5) + Prtkin.KergodAx(I + 2, 0)
        Exit Sub
Other:
        Apods(K) = Prtkin.Kanadrom - Prtkin.KanNoEisf
        Eisf(K, 0) = Prtkin.KergazAx(I, 0) : Eisf(K, 1) = Prtkin.KergodAx(I, 0)
        If I + 1 < 7 Then Eisf(K, 2) = Prtkin.KergazAx(I + 1, 1) : Eisf(K, 3) = Prtkin.KergodAx(I + 1, 1)
        If I + 2 < 7 Then Eisf(K, 4) = Prtkin.KergazAx(I + 2, 1) : Eisf(K, 5) = Prtkin.KergodAx(I + 2, 1)
    End Sub

    Private Sub WrtOne_WrtTATTA(ByRef ArMhtr As String, ByRef Days() As Short, ByRef Apods() As Integer, ByRef Eisf(,) As Integer, ByRef RstRslt As ADODB.Recordset, ByRef M As Byte, ByRef K As Byte, ByRef Barea As Byte, ByRef Prtkin As Kinrec)
        ' The caller already sits on the next employee's record, or at EOF, so stepping back
        ' reaches the finished employee's Camt. MoveNext at the end restores the position.
        If RstRslt.EOF Then RstRslt.MoveLast() Else RstRslt.MovePrevious()
        Lin = ""
        For M = 0 To 5
            ' A bucket is written when its earnings or its first two contributions are nonzero.
            If Eisf(M, 0) + Eisf(M, 1) <> 0 Or Apods(M) <> 0 Then
                Lin = ""
                For K = 0 To 9
                    ' Camt holds up to ten 24-character entries. A match on the first four
                    ' characters supplies a five-character code, zero-padded and followed by
                    ' "0000". With no match, the line starts without this prefix.
                    If EidTam.Text = Mid(RstRslt.Fields(RstRslt.Fields.Count - 1).Value, K * 24 + 1, 4) Then
                        Lin = Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 1).Value, K * 24 + 5, 5))
                        Lin = StrDup(5 - Len(Lin), "0") + Lin + "0000" : Exit For
                    End If
                Next
                ' Fields are zero-padded numbers of fixed width: EariMhtr 6, year 2, month 2,
                ' category 2, days 3, area 1, earnings 9, and contributions 8 each.
                Lin = Lin + StrDup(6 - Len(ArMhtr), "0") + ArMhtr
                Lin = Lin + Strings.Right(Etos.Text, 2)
                Lin = Lin & IIf(Val(Mon(0).Text) <= 9, "0" & Val(Mon(0).Text), CStr(Val(Mon(0).Text)))
                ' Buckets 0–4 become codes 01–05, and bucket 5 becomes 07.
                Select Case M
                    Case 0
                        Lin = Lin + "01"
                    Case 1
                        Lin = Lin + "02"
                    Case 2
                        Lin = Lin + "03"
                    Case 3
                        Lin = Lin + "04"
                    Case 4
                        Lin = Lin + "05"
                    Case 5
                        Lin = Lin + "07"
                End Select
                Wstr = Format(Days(M), "##0")
                ' For example, 20 days becomes "020". A value wider than its field gives StrDup a
                ' negative count, which raises an error.
                If Len(Wstr) < 3 Then Wstr = StrDup(3 - Len(Wstr), "0") + Wstr
                Lin = Lin + Wstr
                ' Barea 1 is written as "2", and any other value as "1".
                If Barea = 1 Then Lin = Lin + "2" Else Lin = Lin + "1"
                Wstr = Format(Apods(M), "########0")
                If Len(Wstr) < 9 Then Wstr = StrDup(9 - Len(Wstr), "0") + Wstr
                Lin = Lin + Wstr
                Wstr = Format(Eisf(M, 0), "########0")
                If Len(Wstr) < 8 Then Wstr = StrDup(8 - Len(Wstr), "0") + Wstr
                Lin = Lin + Wstr
                Wstr = Format(Eisf(M, 1), "########0")
                If Len(Wstr) < 8 Then Wstr = StrDup(8 - Len(Wstr), "0") + Wstr
                Lin = Lin + Wstr
                ' Slot I+1's two contributions form one summed field, followed by an all-zero
                ' field.
                Wstr = Format((Eisf(M, 2) + Eisf(M, 3)), "########0")
                If Len(Wstr) < 8 Then Wstr = StrDup(8 - Len(Wstr), "0") + Wstr
                Lin = Lin + Wstr + "00000000"
                Wstr = Format(Eisf(M, 4), "########0")
                If Len(Wstr) < 8 Then Wstr = StrDup(8 - Len(Wstr), "0") + Wstr
                Lin = Lin + Wstr
                Wstr = Format(Eisf(M, 5), "########0")
                If Len(Wstr) < 8 Then Wstr = StrDup(8 - Len(Wstr), "0") + Wstr
                Lin = Lin + Wstr
                Lin = Lin + "000000000000000000000000    "
                If Prtkin.IorioAsf = 0 Then Lin = Lin & "1" Else Lin = Lin & "0"
                PrintLine(1, Lin)
            End If
        Next M
        ' Clearing here keeps one employee's amounts out of the next.
        For I = 0 To 5
            Days(I) = 0
            Apods(I) = 0
            Eisf(I, 0) = 0 : Eisf(I, 1) = 0 : Eisf(I, 2) = 0 : Eisf(I, 3) = 0 : Eisf(I, 4) = 0 : Eisf(I, 5) = 0
        Next I
        RstRslt.MoveNext()
    End Sub

    ''' <summary>Hands the company's file over, or closes and deletes it if the company wrote no fund lines.</summary>
    Private Sub Transfer_WrtTATTA(ByRef ComFnd As Boolean)
        If Not ComFnd Then FileClose(1) : Kill(FlExtName) : Exit Sub
        FileClose(1)
        ' Resetting ComFnd makes the next company's emptiness depend only on its own records.
        ComFnd = False
        Call ErrMess(43, "", "", 0)
    End Sub
End Class
