Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports ADODB
Partial Public Class PrtTapit
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
#End Region 
	'Parameterers for the clause Where
	'-------------------------------WRITE FILE-------------------------------------------------
	Private Sub WrtTEAIGE()
        Dim Prtkin As Kinrec
        Dim RstRslt As New Recordset
        ' Result of query
        Dim ArithKin(99) As String
        ' GetTameia fills the four Arith arrays for the fund in EidTam; of these, only ArithKin is
        ' read below, as the list of fund codes that a pay slot must match.
        Dim ArithErg(99) As String
        Dim ArithCat(99) As Byte
        Dim ArithMhtr(99) As Integer
        Dim A As Integer
        Dim RowFnd As Boolean
        Dim ComFnd As Boolean
        ' Sum variables
        Dim Posost(1) As Integer
        ' Days, Apods and Eisf are indexed 0 to 10 by output category; Eisf column 0 holds
        ' KergazAx amounts and column 1 holds KergodAx amounts, while Seisf, Sdays and Sapods
        ' accumulate the totals for the group's "2" line.
        Dim Days(10) As Short
        Dim Apods(10) As Integer
        Dim Eisf(10, 1) As Integer
        Dim Seisf(2) As Integer
        Dim Sdays As Integer
        Dim Sapods As Integer
        Dim ArMhtrCom As String
        Dim ArMhtrErg As String
        Dim ApodTyp As String
        ' Initialize variables
        Prtkin.Initialize()
        On Error GoTo Err_Renamed
        Ocomp = ""
        Oypo = ""
        RowFnd = False
        ComFnd = False
        ' 255 is not one of the queried pay types, so together with the empty Ocomp it makes the
        ' first row start a group.
        Oapod = 255
        For I = 0 To 10
            Days(I) = 0
            Apods(I) = 0
            Eisf(I, 0) = 0
            Eisf(I, 1) = 0
        Next I
        Sdays = 0
        Sapods = 0
        Seisf(0) = 0
        Seisf(1) = 0
        '**********************SQL_STATEMENT*************************************************
        Call GetTameia(ArithKin, ArithErg, ArithCat, ArithMhtr, EidTam.Text, T)
        ' The last six selected columns are later read by position counted back from Fields.Count,
        ' so adding or reordering columns here shifts what those reads return.
        Sql = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod,Ergaz.Ekathg,Ergaz.Eamk,Ergaz.Eepon,Ergaz.Eonoma,Ergaz.EariMhtr,Company.Camt From (Kins Inner Join Ergaz On Ergaz.Ccode=Kins.Ccode And Ergaz.Ecode=Kins.Ecode) Inner Join Company On Company.Ccode=Kins.Ccode Where Kins.Kapod In (0,1,2,3,6,8) And Kins.Ketos=" & Val(Etos.Text) & " And Kins.Kmonth=" & Val(Mon.Text)
        ' The company range is applied only when some C entry is non-blank, and the Kypo range is
        ' nested inside it, so Kypo is filtered only when a company filter is also present.
        If Trim(C(0)) <> "" Or Trim(C(1)) <> "" Or Trim(C(2)) <> "" Then
            Sql = Sql & " And Kins.Ccode>='" & Replace(C(0), "'", "''") & "' And Kins.Ccode<='" & Replace(C(1), "'", "''") & "'"
            ' A pattern of ten asterisks in the third company box means no Like filter is added.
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
        ' Index 9 selects all pay types, and any other index is used directly as the Kapod value.
        If Apod.SelectedIndex <> 9 Then Sql = Sql & " And Kapod=" & Apod.SelectedIndex
        '*******************END_SQL_STATEMENT**********************************************
        ' Order By clause
        Sql = Sql & " Order By Kins.Ccode,Kins.Ketos,Kins.Kmonth,Kins.Kapod"
        RstRslt.Open(Sql, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
        If RstRslt.RecordCount > 0 Then
            RstRslt.MoveFirst()
            ' A new group starts on the first row, when the pay type changes, or when the company
            ' changes.
            Do
                '******************************START OF BREAK PROCESSING********************************
                If ((Oapod <> 255 And Oapod <> RstRslt.Fields.Item(4).Value) Or (Ocomp = "" Or Ocomp <> RstRslt.Fields.Item(0).Value)) Then
                    ' Totals on Break_Row
                    '*******************************WRITE SUMS FOR NOT BROKEN LEVELS************************
                    If Ocomp <> "" Then
                        ' At a break, ArMhtrCom and ApodTyp still hold the previous group's
                        ' values, so the total line is written before they are reassigned below;
                        ' Transfer closes file 1, so it has to come after WrtSums.
                        Call WrtSums_WrtTEAIGE(Seisf, ArMhtrCom, Sapods, Sdays, ApodTyp)
                        Call Transfer_WrtTEAIGE(ComFnd)
                    End If
                    '*******************************END OF WRITE SUMS FOR NOT BROKEN LEVELS*****************
                    '********************************GET LAST transfer EIDIKOTISTIRIO***********************
                    ' A company with no slot for the fund gets a zero number, not the previous one.
                    ArMhtrCom = New String("0", 9)
                    ' Camt is read as 10 slots of 24 characters, each with a 4-character fund code
                    ' followed by a 9-character number; for A = 2, the code is at characters 49 to
                    ' 52 and the number at 53 to 61.
                    For A = 0 To 9
                        If EidTam.Text = Mid(RstRslt.Fields.Item(RstRslt.Fields.Count - 1).Value, (A * 24) + 1, 4) Then
                            ArMhtrCom = Trim(Mid(RstRslt.Fields.Item(RstRslt.Fields.Count - 1).Value, (A * 24) + 5, 9))
                            ' Left-pads the number to nine digits, so "12345" becomes "000012345".
                            ArMhtrCom = New String("0", 9 - Len(ArMhtrCom)) & ArMhtrCom
                            Exit For
                        End If
                    Next A
                    '*******************************END OF LAST transfer EIDIKOTISTIRIO********************
                    Call FixApodType_WrtTEAIGE(RstRslt, ApodTyp)
                    ' With Mon "3", ApodTyp "01" and number 000012345, the name becomes C:\K, then
                    ' the last two characters of Etos, then "03", "01" and "000012345".
                    FlExtName = "C:\K" & VB.Right(Etos.Text, 2) & IIf(Val(Mon.Text) <= 9, "0" & Val(Mon.Text), Mon.Text) & ApodTyp & Trim(ArMhtrCom)
                    ' If GetFile returns False, processing stops and jumps straight to the
                    ' recordset cleanup.
                    If Not GetFile(RstRslt.Fields.Item(0).Value, "") Then GoTo Cls
                    FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)
                End If
                '******************************END OF BREAK PROCESSING********************************
                ' Save current record's key for break
                Ocomp = RstRslt.Fields.Item(0).Value
                Oapod = RstRslt.Fields.Item(4).Value
                '*********************************START FILL OF RECORD************************************
                '********************************************************************************
                Prtkin.Ccode = RstRslt.Fields.Item(0).Value
                Prtkin.Ecode = RstRslt.Fields.Item(1).Value
                Prtkin.Ketos = RstRslt.Fields.Item(2).Value
                Prtkin.Kmonth = RstRslt.Fields.Item(3).Value
                Prtkin.Kapod = RstRslt.Fields.Item(4).Value
                ' The key fields are set first so that LoadKinKin can fill the rest of Prtkin,
                ' including the fund slot arrays read below.
                Call LoadKinKin(Prtkin, False, True, True, False, False, False, False, False)
                For I = 0 To 11
                    For A = 0 To 99
                        ' A slot counts only if its code is one of the fund's codes, the code is
                        ' non-blank (so empty slots cannot match empty ArithKin entries), and its
                        ' four contribution amounts do not sum to zero.
                        If Prtkin.KtamCod(I) = ArithKin(A) And Trim(Prtkin.KtamCod(I)) <> "" And Prtkin.KergazAx(I, 0) + Prtkin.KergodAx(I, 0) + Prtkin.KergazAx(I, 1) + Prtkin.KergodAx(I, 1) <> 0 Then
                            Call SumOne_WrtTEAIGE(RowFnd, ComFnd, Prtkin, RstRslt, Eisf, Apods, Days, ArMhtrErg, Posost)
                            ' Each match writes its lines at once; the per-category arrays are
                            ' cleared afterwards, so one slot's amounts never carry into the next.
                            Call WrtOne_WrtTEAIGE(ArMhtrErg, Eisf, Posost, Apods, ArMhtrCom, Prtkin, Days, RstRslt, Seisf, Sdays, Sapods)
                        End If
                    Next A
                Next I
                RstRslt.MoveNext()
                '*********************************END FILL OF RECORD************************************
            Loop Until RstRslt.EOF
            ' The last group has no following break, so its totals are written and its file is
            ' closed here.
            Call WrtSums_WrtTEAIGE(Seisf, ArMhtrCom, Sapods, Sdays, ApodTyp)
            Call Transfer_WrtTEAIGE(ComFnd)
        End If
        ' If no slot matched in any row, the open file is closed and message 18 is shown.
        If Not RowFnd Then
            FileClose(1)
            Call ErrMess(18, "", "", 0)
        End If
        GoTo Cls
Err_Renamed:
        ' Any runtime error shows its description, closes file 1, and then falls through to the
        ' recordset cleanup.
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        FileClose(1)
Cls:
        If RstRslt.State <> ObjectStateEnum.adStateClosed Then RstRslt.Close()
        RstRslt = Nothing
        On Error GoTo 0
	End Sub
    ''' <summary>
    ''' Turns Kapod into the two-character type used in the file name and the total line; only the
    ''' six Kapod values that the query returns are mapped, and any other value leaves ApodTyp
    ''' unchanged.
    ''' </summary>
    Private Sub FixApodType_WrtTEAIGE(ByRef RstRslt As Recordset, ByRef ApodTyp As String)
        'Διπλωτίκα πρέπει να αναγραφόντε μεμονωμένα με τίς παρακάτω αντιστοιχίσεις
        Select Case RstRslt.Fields.Item(4).Value
            Case 0
                ApodTyp = "01"
            Case 1
                ApodTyp = "04"
            Case 2
                ApodTyp = "03"
            Case 3
                ApodTyp = "05"
            Case 6
                ApodTyp = "15"
            Case 8
                ApodTyp = "02"
        End Select
    End Sub
    Private Sub SumOne_WrtTEAIGE(ByRef RowFnd As Boolean, ByRef ComFnd As Boolean, ByRef Prtkin As Kinrec, ByRef RstRslt As Recordset, _
                                  ByRef Eisf(,) As Integer, ByRef Apods() As Integer, ByRef Days() As Short, ByRef ArMhtrErg As String, ByRef Posost() As Integer)
        RowFnd = True
        ComFnd = True
        Posost(0) = Prtkin.Kposost(I, 0)
        Posost(1) = Prtkin.Kposost(I, 1)
        Dim J As Integer, AxErg As Integer
        Dim Ibarea As Byte = Prtkin.Kbarea(I)
        ' EariMhtr is read in 10-character slots by fund slot I, taking the first 6 characters and
        ' zero-padding them to 9; for I = 2, that is Mid(value, 21, 6).
        ArMhtrErg = Trim(Mid(RstRslt.Fields.Item(RstRslt.Fields.Count - 2).Value, (I * 10) + 1, 6))
        ArMhtrErg = New String("0", 9 - Len(ArMhtrErg)) & ArMhtrErg
        ' K is the shared class-level counter. Its mapping puts each pay type in the category
        ' whose code in WrtOne matches FixApodType, so Kapod 1 gives K = 3, which is written as
        ' "04".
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
        End Select
        AxErg = 0
        If Prtkin.Kapod <> 8 Then
            ' Each of the six KdtAsth values is divided by 10 and rounded; for example, values of
            ' 30 and 40 add 7 days. When the total is non-zero, those days and their amounts go
            ' into category 5.
            AxErg = RoundNum(Prtkin.KdtAsth(0) / 10, 0) + RoundNum(Prtkin.KdtAsth(1) / 10, 0) + RoundNum(Prtkin.KdtAsth(2) / 10, 0) + RoundNum(Prtkin.KdtAsth(3) / 10, 0) + RoundNum(Prtkin.KdtAsth(4) / 10, 0) + RoundNum(Prtkin.KdtAsth(5) / 10, 0)
            If AxErg <> 0 Then
                Days(5) = Days(5) + AxErg
                Apods(5) = Apods(5) + Prtkin.Kaxia3 + Prtkin.Kepidoma
                For J = 0 To 28
                    If Mid(Prtkin.Kstype, J + 2, 1) <> "Α" Then Apods(5) = Apods(5) + Prtkin.Ksposo(J, 1)
                Next J
                Eisf(5, 0) = Prtkin.KergazAx(I, 1)
                Eisf(5, 1) = Prtkin.KergodAx(I, 1)
            End If
            ' Only categories 0 and 10 carry work days, and the category-5 days are subtracted so
            ' they are not counted twice.
            If K = 0 Or K = 10 Then
                Days(K) = Days(K) + Prtkin.Kdays - AxErg
            End If
            Apods(K) = Apods(K) + Prtkin.Kmisthos + Prtkin.KprosDoro
            For J = 0 To 28
                If Mid(Prtkin.Kstype, J + 2, 1) <> "Α" Then Apods(K) = Apods(K) + Prtkin.Ksposo(J, 0)
                ' Category 7 collects Kaxia(0) to Kaxia(11). Entries 0 to 4 of KepidAxia go to
                ' category K when KepTakt is 1 and to category 9 otherwise.
                If J <= 11 Then Apods(7) = Apods(7) + Prtkin.Kaxia(J)
                If J <= 4 Then
                    If Prtkin.KepTakt(J) = 1 Then
                        Apods(K) = Apods(K) + Prtkin.KepidAxia(J)
                    Else
                        Apods(9) = Apods(9) + Prtkin.KepidAxia(J)
                    End If
                End If
            Next J
            Apods(6) = Apods(6) + Prtkin.Kprim
            Apods(8) = Apods(8) + Prtkin.Kisol
            ' The Eisf cells are assigned rather than added, so they hold this slot's
            ' contributions only.
            Eisf(K, 0) = Prtkin.KergazAx(I, 0)
            Eisf(K, 1) = Prtkin.KergodAx(I, 0)
        Else
            ' For Kapod 8, only category 1 is filled, with Kanadrom minus KanNoEisf and no days.
            Apods(K) = Prtkin.Kanadrom - Prtkin.KanNoEisf
            Eisf(K, 0) = Prtkin.KergazAx(I, 0)
            Eisf(K, 1) = Prtkin.KergodAx(I, 0)
        End If
    End Sub
    ''' <summary>
    ''' Writes one "1" line for each category with non-zero contributions, adds it to the group
    ''' totals, and then zeroes the category arrays.
    ''' </summary>
    Private Sub WrtOne_WrtTEAIGE(ByRef ArMhtrErg As String, ByRef Eisf(,) As Integer, ByRef Posost() As Integer, ByRef Apods() As Integer, ByRef ArMhtrCom As String, ByRef Prtkin As Kinrec, _
                                 ByRef Days() As Short, ByRef RstRslt As Recordset, ByRef Seisf() As Integer, ByRef Sdays As Integer, ByRef Sapods As Integer)
        Dim S As String
        Dim strDay As String
        Dim K As Integer
        ' Calculate apodoxes_analoges_me_misthio_ergazomenou
        If Posost(0) + Posost(1) <> 0 Then
            For K = 0 To 10
                Apods(K) = RoundNum(((Eisf(K, 0) + Eisf(K, 1)) * (1000000 / (Posost(0) + Posost(1)))), 0)
            Next K
        End If
        '**************************************************************************************
        S = ""
        For K = 0 To 10
            If Eisf(K, 0) + Eisf(K, 1) <> 0 Then
                S = "1" & ArMhtrCom & "000000000" & _
                    ArMhtrErg & Etos.Text & _
                    IIf(Val(Mon.Text) <= 9, "0" & Val(Mon.Text), Mon.Text)
                Select Case K
                    Case 0
                        S = S & "01"
                    Case 1
                        S = S & "02"
                    Case 2
                        S = S & "03"
                    Case 3
                        S = S & "04"
                    Case 4
                        S = S & "05"
                    Case 5
                        S = S & "07"
                    Case 6
                        S = S & "08"
                    Case 7
                        S = S & "09"
                    Case 8
                        S = S & "10"
                    Case 9
                        S = S & "11"
                    Case 10
                        S = S & "15"
                End Select
                ' Category 1 gets a 16-character period block: start year, month and "01", then
                ' end year, month and last day. This matches the 16-zero filler used for the other
                ' categories when the years are four characters long.
                S = S & "1"
                If K = 1 Then
                    S = S & Prtkin.KanEt(0) & IIf(Prtkin.KanMon(0) <= 9, "0" & Prtkin.KanMon(0), Prtkin.KanMon(0)) & "01" & _
                        Prtkin.KanEt(1) & IIf(Prtkin.KanMon(1) <= 9, "0" & Prtkin.KanMon(1), Prtkin.KanMon(1))
                    strDay = GetMaxMonthDay(Prtkin.KanEt(1), Prtkin.KanMon(1))
                    S = S & New String("0", 2 - Len(strDay)) & strDay
                Else
                    S = S & New String("0", 16)
                End If
                ' "01" is written only when both Iplhres and Ifull equal 1.
                If Prtkin.Iplhres = 1 And Prtkin.Ifull = 1 Then
                    S = S & "01"
                Else
                    S = S & "02"
                End If
                S = S & "1"
                'Μέρες εργασίας
                strDay = Format(Days(K), "##0")
                If Len(strDay) < 3 Then
                    strDay = New String("0", 3 - Len(strDay)) & strDay
                End If
                S = S & strDay
                'ΠΟΣΑ
                strDay = Format(Apods(K), "########0")
                If Len(strDay) < 9 Then
                    strDay = New String("0", 9 - Len(strDay)) & strDay
                End If
                S = S & strDay
                strDay = Format(Eisf(K, 0), "########0")
                If Len(strDay) < 8 Then
                    strDay = New String("0", 8 - Len(strDay)) & strDay
                End If
                S = S & strDay
                strDay = Format(Eisf(K, 1), "########0")
                If Len(strDay) < 8 Then
                    strDay = New String("0", 8 - Len(strDay)) & strDay
                End If
                S = S & strDay
                S = S & New String("0", 72)
                'ΙΔΙΟ ΟΡΙΟ
                If Prtkin.IorioAsf = 0 Then
                    S = S & "1"
                Else
                    S = S & "0"
                End If

                ' The fields are taken by position from the end of the select list: Ekathg, then
                ' Eepon padded to 30, Eonoma padded to 20, and Eamk padded to 11.
                S = S & New String("0", 5) & RstRslt.Fields.Item(RstRslt.Fields.Count - 6).Value
                S = S & RstRslt.Fields.Item(RstRslt.Fields.Count - 4).Value & New String(" ", (30 - Len(RstRslt.Fields.Item(RstRslt.Fields.Count - 4).Value)))
                S = S & RstRslt.Fields.Item(RstRslt.Fields.Count - 3).Value & New String(" ", 20 - Len(RstRslt.Fields.Item(RstRslt.Fields.Count - 3).Value))
                S = S & RstRslt.Fields.Item(RstRslt.Fields.Count - 5).Value & New String(" ", 11 - Len(RstRslt.Fields.Item(RstRslt.Fields.Count - 5).Value))
                PrintLine(1, S)
                Sdays = Sdays + Days(K)
                Sapods = Sapods + Apods(K)
                Seisf(0) = Seisf(0) + Eisf(K, 0)
                Seisf(1) = Seisf(1) + Eisf(K, 1)
            End If
        Next K
        ' The arrays are zeroed so the next matching slot starts from nothing; the group totals
        ' above keep the sums.
        For K = 0 To 10
            Days(K) = 0
            Apods(K) = 0
            Eisf(K, 0) = 0
            Eisf(K, 1) = 0
        Next K
    End Sub
    ''' <summary>
    ''' Writes the group's "2" total line using the previous group's fund number and type, with
    ''' wider fields: 6 digits for days, 11 for amounts and 10 for each contribution. It then resets
    ''' the totals for the next group.
    ''' </summary>
    Private Sub WrtSums_WrtTEAIGE(ByRef Seisf() As Integer, ByRef ArMhtrCom As String, ByRef Sapods As Integer, ByRef Sdays As Integer, ByRef ApodTyp As String)
        Dim S As String
        Dim strDay As String
        S = "2" & ArMhtrCom & "000000000" & Etos.Text & IIf(Val(Mon.Text) <= 9, "0" & Val(Mon.Text), Mon.Text) & ApodTyp & "1"
        'Μέρες εργασίας
        strDay = Format(Sdays, "#####0")
        If Len(strDay) < 6 Then
            strDay = New String("0", 6 - Len(strDay)) & strDay
        End If
        S = S & strDay
        'ΠΟΣΑ
        strDay = Format(Sapods, "##########0")
        If Len(strDay) < 11 Then
            strDay = New String("0", 11 - Len(strDay)) & strDay
        End If
        S = S & strDay
        strDay = Format(Seisf(0), "#########0")
        If Len(strDay) < 10 Then
            strDay = New String("0", 10 - Len(strDay)) & strDay
        End If
        S = S & strDay
        strDay = Format(Seisf(1), "#########0")
        If Len(strDay) < 10 Then
            strDay = New String("0", 10 - Len(strDay)) & strDay
        End If
        S = S & strDay
        ' After 90 zeros, the line carries Sdate as yyyyMMdd, followed by 64 spaces.
        S = S & New String("0", 90) & Format(Sdate, "yyyyMMdd") & New String(" ", 64) 'Τέλος αρχείου τίς μέρες κατάθεσης
        PrintLine(1, S)
        Sdays = 0
        Sapods = 0
        Seisf(0) = 0
        Seisf(1) = 0
    End Sub
    ''' <summary>
    ''' Closes the group's file, shows message 43, and clears ComFnd so the next group starts
    ''' unflagged.
    ''' </summary>
    Private Sub Transfer_WrtTEAIGE(ByRef ComFnd As Boolean)
        FileClose(1)
        Call ErrMess(43, "", "", 0)
        ComFnd = False
    End Sub
End Class
