' Builds and prints the monthly staff-insurance listing for the year and month on the form. The
' main routine queries contribution records joined to employee, company and branch data. It walks
' them in sorted order and passes each record whose fund codes carry nonzero amounts to
' PrtOne_PrtTEAYEK, then finishes with PrtSums_PrtTEAYEK and sends the pages to the printer
' object. The _PrtTANPY helpers lay out 148-column text lines: PrtComp prints the page header,
' ChgPage starts a new page once LinNo reaches 43 and reprints that header, and PrtSums prints a
' group's totals, per-category sums and signature block before clearing the accumulators. LinNo, L
' and the totals arrays are passed by reference, so every helper shares the same line count and
' sums.
Option Strict Off
Option Explicit On

Imports ADODB
Partial Public Class PrtTam
    Inherits System.Windows.Forms.Form

    '--------------------------- Variables ----------------------------------


    '--------------------------- Local Components -----------------------------

    Private Sub PrtComp_PrtTANPY(ByRef RstRslt As Recordset, ByRef Prtkin As Lbprog.Kinrec, ByRef Prt As Lbprint, ByRef LinNo As Short, ByRef L As Byte)

        ' Title variant: selection 3 names the sickness type; any other selection uses the text
        ' FixApod returns for the record's Kapod.
        If PopSelected = 3 Then
            Lin = "Κατάσταση Ασφάλισης Προσωπικού " & Etos.Text & "/" & Mon.Item(0).Text & " Ασθενείας"
        Else
            Lin = "Κατάσταση Ασφάλισης Προσωπικού " & Etos.Text & "/" & Mon.Item(0).Text & " " & Lbprog.FixApod((Prtkin.Kapod))
        End If

        ' Centres the title in 148 columns: a 48-character title gets (148-48)/2 = 50 leading
        ' spaces, and since CInt rounds half to even a 47-character title also gets 50; the next
        ' line pads to exactly 148.
        Lin = New String(" ", CInt((148 - Len(Lin)) / 2)) & Lin
        Lin = Lin & New String(" ", 148 - Len(Lin))
        ' Each printed line is 148 text columns followed by a five-character code for Lbprint;
        ' ChgPage and the last signature line use the variant with '#', which ends a page.
        Prt.PutLine(Lin & "0^   ", "")
        ' Company fields are read counting back from the last column, so this header depends on
        ' the order of the trailing columns in the recordset, not on their names. Text before each
        ' stop (52, 93, 112, 148) must stay shorter than the stop, as New String refuses a
        ' negative count.
        Lin = "Επών.Επιχ.:" & RstRslt.Fields(RstRslt.Fields.Count - 7).Value
        Lin = Lin & New String(" ", 52 - Len(Lin))
        Lin = Lin & "Είδος Επιχ.:" & Mid$(RstRslt.Fields(RstRslt.Fields.Count - 6).Value, 1, 28)
        Lin = Lin & New String(" ", 93 - Len(Lin))
        ' With SumYpo unchecked the phone, address and city come from one set of trailing columns;
        ' otherwise they come from columns four positions further back.
        Lin = Lin & "Τηλ.:" & IIf(SumYpo.CheckState = System.Windows.Forms.CheckState.Unchecked, RstRslt.Fields(RstRslt.Fields.Count - 8).Value, RstRslt.Fields(RstRslt.Fields.Count - 12).Value)
        Lin = Lin & New String(" ", 112 - Len(Lin))
        ' The last field holds up to ten 24-character slots: a 4-character code at L*24+1 and an
        ' 18-character number at L*24+5, so slot 2 has its code at position 49 and its number at
        ' 53. The first slot whose code equals EidTam.Text is printed; with no match nothing is
        ' added and the line is only padded. L belongs to the caller and is left changed.
        For L = 0 To 9
            If EidTam.Text = Mid$(RstRslt.Fields(RstRslt.Fields.Count - 1).Value, L * 24 + 1, 4) Then
                Lin = Lin & "Αρ.Μητρ.Εργ.:" & Mid$(RstRslt.Fields(RstRslt.Fields.Count - 1).Value, L * 24 + 5, 18)
                Exit For
            End If
        Next
        Lin = Lin & New String(" ", 148 - Len(Lin))
        Prt.PutLine(Lin & "0    ", "")
        Lin = "Υπεύθυνος :" & Trim(RstRslt.Fields(RstRslt.Fields.Count - 5).Value) & " " & Strings.Left((RstRslt.Fields(RstRslt.Fields.Count - 4).Value), 10)
        Lin = Lin & New String(" ", 52 - Len(Lin))
        Lin = Lin & "Διεύθυνση  :" & IIf(SumYpo.CheckState = System.Windows.Forms.CheckState.Unchecked, Mid$(RstRslt.Fields(RstRslt.Fields.Count - 10).Value, 1, 28), Mid$(RstRslt.Fields(RstRslt.Fields.Count - 14).Value, 1, 28))
        Lin = Lin & New String(" ", 93 - Len(Lin))
        Lin = Lin & "Πόλη:" & IIf(SumYpo.CheckState = System.Windows.Forms.CheckState.Unchecked, Strings.Left((RstRslt.Fields(RstRslt.Fields.Count - 9).Value), 14), Strings.Left((RstRslt.Fields(RstRslt.Fields.Count - 13).Value), 14))
        Lin = Lin & New String(" ", 112 - Len(Lin))
        Lin = Lin & "        Εδρα:" & RstRslt.Fields(RstRslt.Fields.Count - 3).Value
        Lin = Lin & New String(" ", 148 - Len(Lin))
        Prt.PutLine(Lin & "0    ", "")
        Lin = New String(" ", 112)
        Lin = Lin & "      A.Φ.M.:" & RstRslt.Fields(RstRslt.Fields.Count - 2).Value
        Lin = Lin & New String(" ", 148 - Len(Lin))
        Prt.PutLine(Lin & "0    ", "")
        ' Two column-heading lines close the header.
        Lin = "              Σ τ ο ι χ ε ί α     Ε ρ γ α ζ ό μ ε ν ο υ         Ημέρες" & "   Α   π   ο   δ   ο   χ   έ   ς    Ε ι σ φ ο ρ έ ς" & "                       Κατ "
        Prt.PutLine(Lin & "0    ", "")
        Lin = "A/A  Α.Μ.            Επώνυμο          Ονομα Πατ/μο Ειδικότητα" & "   Εργασ.    Βασικές     Λοιπές     Σύνολο Εργαζ/νου  " & "Εργοδότη    Σύνολο Καταβ/τεo Ασφ "
        Prt.PutLine(Lin & "0^   ", "")
        ' The header counts as 8 lines against the 43-line page limit tested in ChgPage_PrtTANPY.
        LinNo = LinNo + 8

    End Sub

    ''' <summary>
    ''' Prints the closing block for one group, then resets its accumulators. Sums holds a count and
    ''' six amounts in hundredths at indexes 0 to 6; Tsum, Tnum and Tpers hold the amount, number
    ''' and label for up to 100 categories.
    ''' </summary>
    Private Sub PrtSums_PrtTANPY(ByRef RstRslt As Recordset, ByRef Prt As Lbprint, ByRef Tnum() As Byte, ByRef Tcod() As String, ByRef Tpers() As String, ByRef Sums() As Integer, ByRef Snum As Integer, ByRef Tsum() As Integer, ByRef K As Byte, ByRef LinNo As Short, ByRef Prtkin As Lbprog.Kinrec, ByRef L As Byte)

        ' The block prints only when Sums(5) is nonzero; the reset at the end runs either way.
        If Sums(5) Then

            If LinNo >= 39 Then
                LinNo = 43
                ChgPage_PrtTANPY(Prt, LinNo, RstRslt, Prtkin, L)
            End If
            Prt.PutLine(New String(" ", 148) & "0^   ", "")
            Lin = New String(" ", 64)
            ' Each figure is right-aligned in a fixed width and replaced by asterisks when too
            ' wide. Amounts are divided by 100: Sums(1) = 1234567 formats as 12,345.67, nine
            ' characters, so one leading space fills the width of 10.
            Wstr = Format$(Sums(0), "##0")
            If Len(Wstr) > 6 Then Wstr = New String("*", 6)
            Wstr = New String(" ", 6 - Len(Wstr)) & Wstr
            Lin = Lin & Wstr & New String(" ", 12)
            Wstr = Format$(Sums(1) / 100, "##,##0.00")
            If Len(Wstr) > 10 Then Wstr = New String("*", 10)
            Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
            Lin = Lin & Wstr & " "
            Wstr = Format$(Sums(2) / 100, "##,##0.00")
            If Len(Wstr) > 10 Then Wstr = New String("*", 10)
            Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
            Lin = Lin & Wstr & " "
            Wstr = Format$(Sums(3) / 100, "##,##0.00")
            If Len(Wstr) > 9 Then Wstr = New String("*", 9)
            Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
            Lin = Lin & Wstr & " "
            Wstr = Format$(Sums(4) / 100, "##,##0.00")
            If Len(Wstr) > 9 Then Wstr = New String("*", 9)
            Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
            Lin = Lin & Wstr & " "
            Wstr = Format$(Sums(5) / 100, "##,##0.00")
            If Len(Wstr) > 9 Then Wstr = New String("*", 9)
            Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
            Lin = Lin & Wstr & " "
            Wstr = Format$(Sums(6) / 100, "##,##0.00")
            If Len(Wstr) > 9 Then Wstr = New String("*", 9)
            Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
            Lin = Lin & Wstr & " "
            Lin = Lin & New String(" ", 148 - Len(Lin))
            Prt.PutLine(Lin & "0^   ", "")
            LinNo = LinNo + 4
            ChgPage_PrtTANPY(Prt, LinNo, RstRslt, Prtkin, L)
            Prt.PutLine(New String(" ", 148) & "0    ", "")
            ' Category heading line.
            Prt.PutLine("Σύνολα ανα Κατηγορία" & New String(" ", 177) & "0^   ", "")
            LinNo = LinNo + 3
            ChgPage_PrtTANPY(Prt, LinNo, RstRslt, Prtkin, L)
            Snum = 0
            ' Only categories with a nonzero amount are listed; Snum collects their total in
            ' hundredths for the line printed after the list.
            For K = 0 To 99
                If Tsum(K) Then
                    Lin = New String(" ", 4 - Len(CStr(Tnum(K)))) & CStr(Tnum(K)) & New String(" ", 12)
                    Lin = Lin & Tpers(K) & New String(" ", 31 - Len(Tpers(K)))
                    Wstr = Format$(Tsum(K) / 100, "##,##0.00")
                    If Len(Wstr) > 10 Then Wstr = New String("*", 10)
                    Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
                    Lin = Lin & Wstr
                    Lin = Lin & New String(" ", 148 - Len(Lin))
                    ' The second argument is built from four 47-character blocks plus the category
                    ' code: field 0 padded, two blank blocks, then either field 0 padded to 10
                    ' followed by field 5 and padded to 47 (SumYpo unchecked) or blanks.
                    Prt.PutLine(Lin & "0    ", RstRslt.Fields.Item(0).Value & New String( _
                                                 " ", _
                                                 47 - Len((RstRslt.Fields.Item(0).Value))) & New String(" ", 47) & New String(" ", 47) & IIf(SumYpo.CheckState = System.Windows.Forms.CheckState.Unchecked, RstRslt.Fields.Item(0).Value & New String( _
                             " ", _
                             10 - _
                             Len((RstRslt.Fields.Item(0).Value))) & RstRslt.Fields.Item(5).Value & New String( _
                                                                                                   " ", _
                                                                                                   47 - _
                                                                                                   Len((RstRslt.Fields.Item(0).Value) & New String( _
                                                                                                                                        " ", _
                                                                                                                                        10 - _
                                                                                                                                        Len((RstRslt.Fields.Item(0).Value))) & RstRslt.Fields.Item(5).Value)), New String( _
                             " ", _
                             47)) & Tcod(K))
                    Snum = Snum + Tsum(K)
                    LinNo = LinNo + 1
                    ' Checked after every category line, so a long list breaks onto new pages with
                    ' the header repeated.
                    ChgPage_PrtTANPY(Prt, LinNo, RstRslt, Prtkin, L)
                End If
            Next K
            If Snum Then
                Lin = New String(" ", 47)
                Wstr = Format$(Snum / 100, "##,##0.00")
                If Len(Wstr) > 10 Then Wstr = New String("*", 10)
                Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
                Lin = Lin & Wstr
                Lin = Lin & New String(" ", 186 - Len(Lin))
                Prt.PutLine(Lin & "0    ", "")
            End If
            ' Signature block: the year from the form, the employer caption and the
            ' signature/stamp line. The last line carries the page-end code, and LinNo restarts at
            ' 0.
            Prt.PutLine(New String(" ", 125) & New String(".", 10) & CStr(Val((Etos.Text))) & New String(" ", 10) & "0    ", "")
            Prt.PutLine(New String(" ", 148) & "0    ", "")
            Prt.PutLine(New String(" ", 125) & "Ο ΕΡΓΟΔΟΤΗΣ" & New String( _
                            " ", _
                            13) & "0    ", "")
            Prt.PutLine(New String(" ", 148) & "0    ", "")
            Prt.PutLine(New String(" ", 125) & "Υπογραφή/Σφραγίδα" & New String( _
                                  " ", _
                                  7) & "0#   ", "")
            LinNo = 0
        End If
        ' Clears all 100 category entries and Sums(0..6), so the next group starts from zero even
        ' when nothing was printed.
        For K = 0 To 99
            Tsum(K) = 0
            Tnum(K) = 0
            If K <= 6 Then Sums(K) = 0
        Next K

    End Sub

    ''' <summary>
    ''' Page break: at 43 or more counted lines, emits a blank page-end line, resets LinNo and
    ''' reprints the header, which leaves LinNo at 8.
    ''' </summary>
    Private Sub ChgPage_PrtTANPY(ByRef Prt As Lbprint, ByRef LinNo As Short, ByRef RstRslt As Recordset, ByRef Prtkin As Lbprog.Kinrec, ByRef L As Byte)

        If LinNo >= 43 Then
            Prt.PutLine(New String(" ", 148) & "0#   ", "")
            LinNo = 0
            PrtComp_PrtTANPY(RstRslt, Prtkin, Prt, LinNo, L)
        End If

    End Sub

    '----------------------------------------------------------------------------------------
    '                               Main Proceedure
    '----------------------------------------------------------------------------------------

    Private Sub PrtTEAYEK()
        Dim RstRslt As New Recordset
        Dim Prt As New Lbprint
        Dim Prtkin As Lbprog.Kinrec
        Dim PrinterSet As Boolean
        Dim Sums(99) As Integer
        Dim Tpers(99), Tcod(99) As String
        Dim Tnum(99) As Byte
        Dim X, L, ChekL As Byte
        Dim CcodeSave, CodaSave As String
        Dim CodbSave As Short
        Dim CsheetSave As Byte
        Dim J As Short
        Dim Tsums(1) As Integer                 'Sums of each page continued from -> next

        ' These are the start values for the saved keys and page totals that PrtOne_PrtTEAYEK and
        ' PrtSums_PrtTEAYEK receive by reference; J, X and L are shared through those calls too.
        Prtkin.Initialize()
        J = 0
        PrinterSet = False
        Tsums(0) = 0
        Tsums(1) = 0
        CcodeSave = ""
        CodaSave = ""
        CsheetSave = 255
        CodbSave = 0
        GetTameia(Tcod, Tpers, Tnum, Sums)                'Get Array with Lexi and Poso
        ' Selects the month's records with OthPrg = 0 and Kapod in 0, 1, 2, 3, 6 or 8, joined to
        ' employee, company and branch rows; the specialty text comes from Codes under the key
        ' '01' followed by Ergaz.Eeidik.
        Sql = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod,Kins.Kypo,Ergaz.Eepon,Ergaz.Eonoma,Ergaz.EonomPat,Ergaz.EonomMht,Ergaz.EariMhtr," & "Ergaz.EariMhtr1,(Select Cline From Codes Where Ccode='01'+Ergaz.Eeidik) As Eidik,Ergaz.Eafm,Ypo.Yaddr,Ypo.Ycity,Ypo.Ytk,Ypo.Ythl," & " Company.Yepon,Company.Yonoma,Company.Yafm,Company.Ydoy,Company.Cepon,Company.Codos,Company.Cpolh,Company.Ctk,Company.Cthlef,Company.Cafmtayf,Company.CeidComp,Company.Cdoy,Company.Camt" & " From ((Kins Inner Join Ergaz On Ergaz.Ccode=Kins.Ccode And Ergaz.Ecode=Kins.Ecode) Inner Join Company On Company.Ccode=Kins.Ccode) Inner Join Ypo On Ypo.Ccode=Kins.Ccode And Ypo.Ycode=Kins.Kypo" & " Where Kins.OthPrg=0 And Kins.Kapod In (0,1,2,3,6,8) And Kins.Ketos=" & Val((Etos.Text)) & " And Kins.Kmonth=" & Val((Mon.Item(0).Text))
        '-------------------------------------------------------------------------------
        'find out if input is sorted by intervals (ie by VB form) or by "LIKE" (ie Query)
        'based on which value is returned by the sub MakeSelect
        '-------------------------------------------------------------------------------
        If SqlComp = "" Then
            ' Form ranges: the company From/To limits apply whenever any company box is filled,
            ' and the LIKE pattern is skipped when its box is all asterisks. Branch ranges are
            ' considered only inside a company range. Quotes are doubled so the values embed as
            ' SQL literals.
            If Trim(C(0)) <> "" Or Trim(C(1)) <> "" Or Trim(C(2)) <> "" Then
                Sql = Sql & " And Kins.Ccode>='" & Replace(C(0), "'", "''") & "'" & " And Kins.Ccode<='" & Replace(C(1), "'", "''") & "'"
                If Ccode.Item(2).Text <> New String("*", 10) Then Sql = Sql & " And Kins.Ccode Like '" & Replace(C(2), "'", "''") & "'"
                If Trim(Y(0)) <> "" Or Trim(Y(1)) <> "" Or Trim(Y(2)) <> "" Then
                    Sql = Sql & " And Kins.Kypo>='" & Replace(Y(0), "'", "''") & "'" & " And Kins.Kypo<='" & Replace(Y(1), "'", "''") & "'"
                    If Ycode.Item(2).Text <> New String("*", 4) Then Sql = Sql & " And Kins.Kypo Like '" & Replace(Y(2), "'", "''") & "'"
                End If
            End If
            ' The employee range applies when From or To is filled, or when the pattern is
            ' something other than ten asterisks.
            If Trim(E(0)) <> "" Or Trim(E(1)) <> "" Or (Trim(E(2)) <> "" And E(2) <> New String("*", 10)) Then
                Sql = Sql & " And Kins.Ecode>='" & Replace(E(0), "'", "''") & "'" & " And Kins.Ecode<='" & Replace(E(1), "'", "''") & "'"
                If Ecode.Item(2).Text <> New String("*", 10) Then Sql = Sql & " And Kins.Ecode Like '" & Replace(E(2), "'", "''") & "'"
            End If
        Else
            Sql = Sql & SqlComp
        End If
        ' Apod index 9 keeps all types; any other index is used directly as the Kapod value, so
        ' index 3 adds Kapod=3.
        If Apod.SelectedIndex <> 9 Then Sql = Sql & " And Kapod=" & CStr(Apod.SelectedIndex)
        ' The sort keeps each company's records together by type. With SumYpo unchecked branches
        ' stay apart; with it checked they are merged and ordered by surname only.
        If SumYpo.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            Sql = Sql & " Order By Kins.Ccode,Kins.Kapod,Kins.Kypo,Ergaz.Eepon"
        Else
            Sql = Sql & " Order By Kins.Ccode,Kins.Kapod,Ergaz.Eepon"
        End If
        With RstRslt
            .Open(Sql, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
            If .RecordCount > 0 Then
                .MoveFirst()
                Do
                    'Execute the Calculation & print routine here.
                    Prtkin.Ccode = CStr(.Fields(0).Value)
                    Prtkin.Ecode = CStr(.Fields(1).Value)
                    Prtkin.Ketos = CShort(.Fields(2).Value)
                    Prtkin.Kmonth = CByte(.Fields(3).Value)
                    Prtkin.Kapod = CByte(.Fields(4).Value)
                    Call Lbprog.LoadKinKin(Prtkin, False, True, True, False, False, False, False, False)
                    ' For each of the 12 fund slots in the loaded record, one PrtOne_PrtTEAYEK
                    ' call is made per table entry whose code equals the slot's nonblank code,
                    ' provided the employee and employer amounts of both columns do not sum to
                    ' zero.
                    For I = 0 To 11
                        For ChekL = 0 To 99
                            If Prtkin.KtamCod(I) = Tcod(ChekL) And Trim(Prtkin.KtamCod(I)) <> "" And Prtkin.KergazAx(I, 0) + Prtkin.KergodAx(I, 0) + Prtkin.KergazAx(I, 1) + Prtkin.KergodAx(I, 1) <> 0 Then
                                Call PrtOne_PrtTEAYEK(PrinterSet, Prt, RstRslt, Prtkin, X, Tsums, J, L, CcodeSave, CodaSave, CsheetSave, CodbSave)
                            End If
                        Next ChekL
                    Next I
                    .MoveNext()
                Loop Until .EOF
                'Print the totals for the last Ccode$.
                .MoveLast()
                ' The loop leaves the recordset at EOF, where fields cannot be read; MoveLast
                ' above puts it back on the last record so the final totals can use that record's
                ' fields.
                Call PrtSums_PrtTEAYEK(Prt, Tsums, J, RstRslt, Prtkin, X, L)
                If PrinterSet Then
                    ' Line width is 184 columns, widened by 10 per CheckState step of PrtErgEisf:
                    ' Checked (1) gives 194.
                    Prt.FixTitles(New String(" ", 183 + PrtErgEisf.CheckState * 10) & "|", 0, True)
                    Prt.Initprint(184 + PrtErgEisf.CheckState * 10, 1, 0.0!, 0, True, True, False, "", "", "")
                    Prt.PictPages()
                End If
            End If
            ' PrinterSet stays False when no record reached printing, including when the result is
            ' empty, and message 18 is then shown.
            If PrinterSet = False Then Call ErrMess(18, "", "", 0)
            .Close()
        End With
        ' Releases the recordset after it is closed.
        RstRslt = Nothing

    End Sub

End Class
