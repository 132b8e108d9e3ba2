' Prints report lines for the year in Etos and the month in Mon(0), with per-fund detail lines and
' closing totals. PrtTEAYET builds an SQL query from the form's filters and walks the result one
' record at a time. For each record it loads the details through LoadKinKin and hands each
' matching fund slot to PrtOne_PrtTEAYET, then finishes with PrtSums_PrtTEAYET. PrtSums_PrtTAXY
' prints one group's totals, a per-category breakdown and a signature block, then clears the
' accumulators it was given. It and ChgPage_PrtTAXY share the running line count LinNo, which
' ChgPage_PrtTAXY resets to 0 after writing a page end at 43 lines.
Imports ADODB
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility

Partial Public Class PrtTam
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prints the totals block only when Sums(6) is nonzero. In every case it ends by zeroing
    ''' Sums(0..7) and all 100 Tsum and Tnum slots, so the caller can start the next group. K is the
    ''' caller's variable and is left at 100 by the clearing loop.
    ''' </summary>
    Private Sub PrtSums_PrtTAXY(ByRef RstRslt As Recordset, ByRef Prt As Lbprint, ByRef Sums() As Integer, ByRef Snum As Integer, ByRef K As Byte, ByRef LinNo As Short, ByRef Tsum() As Integer, ByRef Tnum() As Byte, ByRef Tcod() As String, ByRef Tpers() As String, ByRef Prtkin As Lbprog.Kinrec, ByRef L As Byte)
        If Sums(6) = 0 Then GoTo C200
        If LinNo >= 39 Then
            LinNo = 43
            ChgPage_PrtTAXY(LinNo, Prt, RstRslt, Prtkin, L)
        End If
        Prt.PutLine(New String(" ", 149) & "0^   ", "")
        Lin = New String(" ", 57)
        ' Sums(0) is printed as a plain count, while Sums(1) to Sums(7) hold hundredths and are
        ' divided by 100. A value wider than its column becomes asterisks. For example,
        ' Sums(1)=123456 gives "1,234.56", which is right-aligned to "  1,234.56" in 10 columns.
        Wstr = VB.Format(Sums(0), "##0")
        If Len(Wstr) > 6 Then Wstr = New String("*", 6)
        Wstr = New String(" ", (6 - Len(Wstr))) & Wstr
        Lin = Lin & Wstr & New String(" ", 12)
        Wstr = VB.Format(Sums(1) / 100, "##,##0.00")
        If Len(Wstr) > 10 Then Wstr = New String("*", 10)
        Wstr = New String(" ", (10 - Len(Wstr))) & Wstr
        Lin = Lin & Wstr & " "
        Wstr = VB.Format(Sums(2) / 100, "##,##0.00")
        If Len(Wstr) > 10 Then Wstr = New String("*", 10)
        Wstr = New String(" ", (10 - Len(Wstr))) & Wstr
        Lin = Lin & Wstr & " "
        Wstr = VB.Format(Sums(3) / 100, "##,##0.00")
        If Len(Wstr) > 9 Then Wstr = New String("*", 9)
        Wstr = New String(" ", (9 - Len(Wstr))) & Wstr
        Lin = Lin & Wstr & " "
        Wstr = VB.Format(Sums(4) / 100, "##,##0.00")
        If Len(Wstr) > 9 Then Wstr = New String("*", 9)
        Wstr = New String(" ", (9 - Len(Wstr))) & Wstr
        Lin = Lin & Wstr & " "
        ' This column is only 6 wide, so any amount from 1,000.00 up (e.g. "1,234.56", 8
        ' characters) prints as "******".
        Wstr = VB.Format(Sums(5) / 100, "##,##0.00")
        If Len(Wstr) > 6 Then Wstr = New String("*", 6)
        Wstr = New String(" ", (6 - Len(Wstr))) & Wstr
        Lin = Lin & Wstr & " "
        Wstr = VB.Format(Sums(6) / 100, "##,##0.00")
        If Len(Wstr) > 9 Then Wstr = New String("*", 9)
        Wstr = New String(" ", (9 - Len(Wstr))) & Wstr
        Lin = Lin & Wstr & " "
        Wstr = VB.Format(Sums(7) / 100, "##,##0.00")
        If Len(Wstr) > 9 Then Wstr = New String("*", 9)
        Wstr = New String(" ", (9 - Len(Wstr))) & Wstr
        Lin = Lin & Wstr & " "
        ' The pieces total 144 characters (57+6+12+10+1+10+1+9+1+9+1+6+1+9+1+9+1), so 5 spaces
        ' bring the line to the 149-column body that lines here carry before their five-character
        ' suffix.
        Lin = Lin & New String(" ", 149 - Len(Lin))
        Prt.PutLine(Lin & "0^   ", "")
        LinNo = LinNo + 4
        ChgPage_PrtTAXY(LinNo, Prt, RstRslt, Prtkin, L)
        Prt.PutLine(New String(" ", 149) & "0    ", "")
        Prt.PutLine("Σύνολα ανα Κατηγορία" & New String(" ", 177) & "0^   ", "")
        LinNo = LinNo + 3
        ChgPage_PrtTAXY(LinNo, Prt, RstRslt, Prtkin, L)

        Snum = 0
        ' Only category slots with a nonzero Tsum are printed, and Snum collects their sum for the
        ' grand-total line.
        For K = 0 To 99
            If Tsum(K) = 0 Then GoTo S110
            ' The layout is Tnum right-aligned in 4 columns, 12 spaces, Tpers left-aligned in 31,
            ' then the amount in 10, giving 57 characters before padding. A Tpers longer than 31
            ' makes the padding count negative, and New String raises an error.
            Lin = New String(" ", 4 - Len(CStr(Tnum(K)))) & Tnum(K) & New String(" ", 12)
            Lin = Lin & Tpers(K) & New String(" ", 31 - Len(Tpers(K)))
            Wstr = VB.Format(Tsum(K) / 100, "##,##0.00")
            If Len(Wstr) > 10 Then Wstr = New String("*", 10)
            Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
            Lin = Lin & Wstr
            Lin = Lin & New String(" ", 149 - Len(Lin))
            ' The second argument is built from fields 0 and 5 of the record current in RstRslt,
            ' in 47-column pieces. The fourth piece is blank when SumYpo is checked, and the
            ' argument ends with the slot's Tcod entry.
            Prt.PutLine(Lin & "0    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & New String(" ", 47) & New String(" ", 47) & IIf(SumYpo.CheckState = CheckState.Unchecked, RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(5).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(5).Value)), New String(" ", 47)) & Tcod(K))
            Snum = Snum + Tsum(K)
            LinNo = LinNo + 1
            ChgPage_PrtTAXY(LinNo, Prt, RstRslt, Prtkin, L)
S110:
        Next
        If Snum <> 0 Then
            Lin = New String(" ", 47)
            Wstr = VB.Format(Snum / 100, "##,##0.00")
            If Len(Wstr) > 10 Then Wstr = New String("*", 10)
            Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
            Lin = Lin & Wstr
            ' The grand total sits under the category amounts (47 + 10 columns) but is padded to
            ' 186 columns rather than 149.
            Lin = Lin & New String(" ", 186 - Len(Lin))
            Prt.PutLine(Lin & "0    ", "")

        End If
        Prt.PutLine(New String(" ", 125) & ".........." & Val(Etos.Text) & New String(" ", 10) & "0    ", "")
        Prt.PutLine(New String(" ", 149) & "0    ", "")
        Prt.PutLine(New String(" ", 125) & "Ο ΕΡΓΟΔΟΤΗΣ" & New String(" ", 13) & "0    ", "")
        Prt.PutLine(New String(" ", 149) & "0    ", "")
        ' This line ends with the same "0#   " suffix that ChgPage_PrtTAXY writes at a page end,
        ' and LinNo is reset to 0 to match.
        Prt.PutLine(New String(" ", 125) & "Υπογραφή/Σφραγίδα" & New String(" ", 7) & "0#   ", "")   '125
        LinNo = 0
C200:
        For K = 0 To 99 : Tsum(K) = 0 : Tnum(K) = 0
            If K <= 7 Then Sums(K) = 0
        Next
    End Sub

    Private Sub ChgPage_PrtTAXY(ByRef LinNo As Short, ByRef Prt As Lbprint, ByRef RstRslt As Recordset, ByRef Prtkin As Lbprog.Kinrec, ByRef L As Byte)
        ' LinNo is already 0 when PrtComp_PrtTAXY receives it, so any lines it counts start on the
        ' new page.
        If LinNo >= 43 Then
            Prt.PutLine(New String(" ", 149) & "0#   ", "")
            LinNo = 0
            PrtComp_PrtTAXY(RstRslt, Prt, Prtkin, LinNo, L)
        End If
    End Sub

    Private Sub PrtTEAYET()
        '****************************************************
        '*   Εκτύπωση ταμείων επικουρικής ασφάλισης         *
        '****************************************************
        Dim RstRslt As New Recordset

        Dim Prt As New Lbprint
        Dim Prtkin As Lbprog.Kinrec
        Dim Fline As Boolean
        Dim Rettam(99) As String
        Dim Retnum(99) As String
        Dim Percod(99) As Byte
        Dim Tl(99) As Integer
        Dim J As Byte
        Dim L As Byte
        Dim K As Short
        Dim Sums(3) As Integer
        Dim Sn As Byte
        Dim Snam As String = ""
        Dim Tamname As String = ""
        Prtkin.Initialize()
        ' Sn, Fline, Sums, K, J, Snam and Tamname are locals passed ByRef to PrtOne_PrtTEAYET, so
        ' any change it makes carries over to the next call.
        Sn = 255
        K = 0
        Fline = False
        For I = 0 To 3 : Sums(I) = 0 : Next
        ' Rettam, filled here by GetTameia, is the list that each record's KtamCod entries are
        ' matched against below.
        Call GetTameia(Rettam, Retnum, Percod, Tl)

        Sql = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod,Kins.Kypo," & _
        "Ergaz.Eepon,Ergaz.Eonoma,Ergaz.EonomPat,Ergaz.EariMhtr,Ergaz.EariMhtr1," & _
        "(Select Cline From Codes Where Ccode='01'+Ergaz.Eeidik) As Eidik," & _
        "Company.Cepon,Company.Camt From (Kins Inner Join Ergaz On " & _
        "Ergaz.Ccode=Kins.Ccode And Ergaz.Ecode=Kins.Ecode) Inner Join Company On " & _
        "Company.Ccode=Kins.Ccode Where Kins.OthPrg=0 And Kins.Kapod In (0,1,2,3,6,8) And " & _
        "Kins.Ketos=" & Val(Etos.Text) & " And Kins.Kmonth=" & Val(Mon(0).Text)
        ' With SqlComp empty, the company range C(0)..C(1) applies, plus C(2) as a Like pattern
        ' unless Ccode(2) shows ten asterisks. The Kypo filter from Y is added only inside this
        ' branch. Single quotes are doubled before going into the SQL text.
        If SqlComp = "" Then
            If (Trim(C(0)) <> "" Or Trim(C(1)) <> "" Or _
            Trim(C(2)) <> "") Then
                Sql = Sql & " And Kins.Ccode>='" & Replace(C(0), "'", "''") & "' And Kins.Ccode<='" & Replace(C(1), "'", "''") & "'"
                If Ccode(2).Text <> New String("*", 10) Then Sql = Sql & " And Kins.Ccode Like '" & Replace(C(2), "'", "''") & "'"
                If (Trim(Y(0)) <> "" Or Trim(Y(1)) <> "" Or Trim(Y(2)) <> "") Then
                    Sql = Sql & " And Kins.Kypo>='" & Replace(Y(0), "'", "''") & "' And Kins.Kypo<='" & Replace(Y(1), "'", "''") & "'"
                    If Ycode(2).Text <> New String("*", 4) Then Sql = Sql & " And Kins.Kypo Like '" & Replace(Y(2), "'", "''") & "'"
                End If
            End If
        Else
            Sql = Sql & SqlComp
        End If
        If SqlErg = "" Then
            ' And binds tighter than Or, so this reads: E(0) nonblank, Or E(1) nonblank, Or (E(2)
            ' nonblank And E(2) not ten asterisks).
            If (Trim(E(0)) <> "" Or Trim(E(1)) <> "" Or Trim(E(2)) <> "" And E(2) <> New String("*", 10)) Then
                Sql = Sql & " And Kins.Ecode>='" & Replace(E(0), "'", "''") & "' And Kins.Ecode<='" & Replace(E(1), "'", "''") & "'"
                If Ecode(2).Text <> New String("*", 10) Then Sql = Sql & " And Kins.Ecode Like '" & Replace(E(2), "'", "''") & "'"
            End If
        Else
            Sql = Sql & SqlErg
        End If
        ' Index 9 keeps all the Kapod values of the base query (0,1,2,3,6,8). Any other index is
        ' used directly as the Kapod value.
        If Apod.SelectedIndex <> 9 Then
            Sql = Sql & " And Kapod=" & Apod.SelectedIndex
        End If
        ' With SumYpo unchecked, rows are also ordered by Kypo within each company and Kapod.
        If SumYpo.CheckState = CheckState.Unchecked Then
            Sql = Sql & " Order By Kins.Ccode,Kins.Kapod,Kins.Kypo,Ergaz.Eepon"
        Else
            Sql = Sql & " Order By Kins.Ccode,Kins.Kapod,Ergaz.Eepon"
        End If

        RstRslt.Open(Sql, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
        '     =====================================================================
        If RstRslt.RecordCount <= 0 Then GoTo S999
        RstRslt.MoveFirst()
        '=============================================ΑΡΧΗ ΒΡΟΧΟΥ ΕΡΓΑΖΟΜΕΝΩΝ===================
S100:
        Prtkin.Ccode = RstRslt.Fields(0).Value
        Prtkin.Ecode = RstRslt.Fields(1).Value
        Prtkin.Ketos = RstRslt.Fields(2).Value
        Prtkin.Kmonth = RstRslt.Fields(3).Value
        Prtkin.Kapod = RstRslt.Fields(4).Value
        Call LoadKinKin(Prtkin, False, True, True, False, False, False, False, False)
        '=======================================================================
        For I = 0 To 11
            ' A Rettam code listed more than once makes PrtOne_PrtTEAYET run once per matching
            ' entry for the same slot.
            For L = 0 To 99
                If Prtkin.KtamCod(I) = Rettam(L) And Trim(Prtkin.KtamCod(I)) <> "" And Prtkin.KergazAx(I, 0) + Prtkin.KergodAx(I, 0) + Prtkin.KergazAx(I, 1) + Prtkin.KergodAx(I, 1) <> 0 Then  'ΔΕΝ ΜΑΣ ΕΝΔΙΑΦΕΡΕΙ Η ΕΓΓΡΑΦΗ ΜΕ ΤΑ ΜΗΔΕΝΙΚΑ ΣΥΝΟΛΑ
                    ' The matched slot index reaches PrtOne_PrtTEAYET through TamPos, not as an
                    ' argument.
                    TamPos = I
                    Call PrtOne_PrtTEAYET(Fline, Prt, Prtkin, RstRslt, Sn, Sums, K, J, Snam, Tamname)
                End If
            Next
        Next
        RstRslt.MoveNext()
        If Not RstRslt.EOF Then
            GoTo S100
        End If
        ' After the loop the recordset is at EOF, where ADO field access fails; MoveLast gives
        ' PrtSums_PrtTEAYET a current record again.
        RstRslt.MoveLast()
        Call PrtSums_PrtTEAYET(Prt, Sums, K, J, Prtkin, RstRslt)
        If Fline = True Then
            ' The title width of 137 spaces plus "|" matches the 138 passed to Initprint.
            Prt.FixTitles(New String(" ", 137) & "|", 0, True)
            Prt.Initprint(138, 1, 0.0!, 0, True, True, False, "", "", "")
            Prt.PictPages()
        End If
S999:
        ' This is reached both when the query returned no rows and when the loop finished with
        ' Fline still False.
        If Fline = False Then Call ErrMess(18, "", "", 0)       'Δεν Βρέθηκαν πληροφορίες
        RstRslt.Close()
        RstRslt = Nothing

    End Sub

End Class
