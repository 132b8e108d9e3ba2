' Prints a per-company contribution statement as fixed-width report lines through Lbprint.
' PrtTATTA queries one month's pay records, walks them one company at a time, and makes two passes
' over each company's rows, handing each employee row with a matching non-zero fund entry to
' PrtOne_PrtTATTA before printing that company's sums and totals. The TEAYEK helpers print the
' company page header, start a new page at 55 lines and print the three total lines. They share
' LinNo, the page line counter passed ByRef, and the form-level Lin and Wstr buffers. Most lines
' are padded to 183 columns, or 193 when PrtErgEisf is checked, and end with a five-character tag
' such as "0    ", "0^   " or "0#   ".
Imports System.Math

Partial Public Class PrtTam
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prints the company header block from the current row of RstRslt. Most fields are read by
    ''' offsets from the end of the row, so the query's column order matters. K and L are the
    ''' caller's variables, reused here as loop counters, so their values change.
    ''' </summary>
    Private Sub PrtComp_PrtTEAYEK(ByRef Prt As Lbprint, ByRef RstRslt As ADODB.Recordset, ByRef Prtkin As Lbprog.Kinrec, ByRef K As Byte, ByRef LinNo As Short, ByRef L As Byte)
        Lin = New String(" ", 75) + "ΚΑΤΑΣΤΑΣΗ ΑΣΦΑΛΙΣΤΡΩΝ" + New String(" ", 50) + "ΑΜΕ:"
        L = 0
        Do
            ' The last field holds 24-character slots, each a 4-character code followed by a
            ' 20-character value. Slot L starts at L*24+1: with L=2 the code is characters 49-52
            ' and the value is 53-72. At most ten slots are searched, and nothing is appended when
            ' none match.
            If EidTam.Text = Mid(RstRslt.Fields(RstRslt.Fields.Count - 1).Value, L * 24 + 1, 4) Then
                Lin = Lin + Mid(RstRslt.Fields(RstRslt.Fields.Count - 1).Value, L * 24 + 5, 20)
                Exit Do
            End If
            L = L + 1 : If L > 9 Then Exit Do
        Loop

        ' Pads to the full line width: 183 columns, plus 10 when PrtErgEisf is checked because
        ' CheckState.Checked is 1.
        Lin = Lin + New String(" ", 183 + PrtErgEisf.CheckState * 10 - Len(Lin))
        ' The second argument carries Fields(0) padded to 47 characters, then two 47-space blocks.
        ' When SumYpo is unchecked, Fields(0) and Fields(5) each padded to 10 characters are also
        ' added.
        Prt.PutLine(Lin & "0    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & New String(" ", 47) & New String(" ", 47) & IIf(SumYpo.CheckState = CheckState.Unchecked, RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(5).Value & New String(" ", 10 - Len(RstRslt.Fields(5).Value)), ""))
        Prt.PutLine("        ΕΛΛΗΝΙΚΗ ΔΗΜΟΚΡΑΤΙΑ" +
            New String(" ", 157) + "0    ", "")
        Lin = New String(" ", 54) + "ΜΙΣΘΟΛΟΓΙΚΗ ΠΕΡΙΟΔΟΣ " & Mon(0).Text & "/" & Etos.Text & " " & Lbprog.FixApod(Prtkin.Kapod)
        Lin = Lin + New String(" ", 183 + PrtErgEisf.CheckState * 10 - Len(Lin))
        Prt.PutLine(Lin & "0    ", "")
        Prt.PutLine("   ΤΑΜΕΙΟ ΕΠΙΚΟΥΡΙΚΗΣ ΑΣΦΑΛΙΣΕΩΣ" _
            + New String(" ", 152) + "0    ", "")
        Prt.PutLine("  ΥΠΑΛΛΗΛΩΝ ΕΜΠΟΡΙΚΩΝ ΚΑΤΑΣΤΗΜΑΤΩΝ                                     ΣΤΟΙΧΕΙΑ ΕΠΙΧΕΙΡΗΣΗΣ" _
            + New String(" ", 93) + "0    ", "")

        Prt.PutLine("             N.Π.Δ.Δ." + New String(" ", 163) + "0    ", "")
        Lin = "    ΕΥΑΓΓΕΛΙΣΤΡΙΑΣ 5 - ΚΑΛΛΙΘΕΑ                        ΕΠΩΝΥΜΙΑ ΕΠΙΧΕΙΡΗΣΗΣ " _
            & RstRslt.Fields(RstRslt.Fields.Count - 9).Value
        Lin = Lin + New String(" ", 183 + PrtErgEisf.CheckState * 10 - Len(Lin))
        Prt.PutLine(Lin & "0    ", "")
        ' With SumYpo checked, the address, postal code, city and phone come from fields Count-8
        ' to Count-5. Otherwise they come from fields Count-17 to Count-14.
        Lin = "             Τ.Κ. 17671                                ΔΙΕΥΘΥΝΣΗ ΕΠΙΧΕΙΡΗΣΗΣ " _
            & IIf(SumYpo.CheckState = CheckState.Checked, RstRslt.Fields(RstRslt.Fields.Count - 8).Value, RstRslt.Fields(RstRslt.Fields.Count - 17).Value)
        ' Pads to column 120 so the second half of the line always starts at the same column.
        Lin = Lin + New String(" ", 120 - Len(Lin))
        Lin = Lin + "Τ.Κ. " & IIf(SumYpo.CheckState = CheckState.Checked, RstRslt.Fields(RstRslt.Fields.Count - 6).Value, RstRslt.Fields(RstRslt.Fields.Count - 15).Value) _
            & " ΠΟΛΗ " & IIf(SumYpo.CheckState = CheckState.Checked, RstRslt.Fields(RstRslt.Fields.Count - 7).Value, RstRslt.Fields(RstRslt.Fields.Count - 16).Value) _
            & " ΤΗΛΕΦΩΝΟ " & IIf(SumYpo.CheckState = CheckState.Checked, RstRslt.Fields(RstRslt.Fields.Count - 5).Value, RstRslt.Fields(RstRslt.Fields.Count - 14).Value)
        Lin = Lin + New String(" ", 183 + PrtErgEisf.CheckState * 10 - Len(Lin))
        Prt.PutLine(Lin & "0    ", "")
        Lin = "ΤΗΛ.2109547600,2109547678 FAX:2109575647               A.Φ.Μ. " _
            & RstRslt.Fields(RstRslt.Fields.Count - 4).Value
        Lin = Lin + New String(" ", 120 - Len(Lin))
        Lin = Lin + "Δ.Ο.Υ. " & RstRslt.Fields(RstRslt.Fields.Count - 2).Value
        Lin = Lin + New String(" ", 183 + PrtErgEisf.CheckState * 10 - Len(Lin))
        Prt.PutLine(Lin & "0    ", "")
        Lin = "                                                       Α.Μ.ΙΚΑ "
        K = 0
        Do
            ' The same slot search as above, but for the fixed code 0001 instead of EidTam.Text.
            If ("0001" = Mid(RstRslt.Fields(RstRslt.Fields.Count - 1).Value, K * 24 + 1, 4)) Then
                Lin = Lin + Mid(RstRslt.Fields(RstRslt.Fields.Count - 1).Value, K * 24 + 5, 20)
                Exit Do
            End If
            K = K + 1 : If K > 9 Then Exit Do
        Loop
        Lin = Lin + New String(" ", 183 + PrtErgEisf.CheckState * 10 - Len(Lin))
        Prt.PutLine(Lin & "0    ", "")
        Lin = "                                                       ΑΝΤΙΚΕΙΜΕΝΟ " & RstRslt.Fields(RstRslt.Fields.Count - 3).Value
        Lin = Lin + New String(" ", 183 + PrtErgEisf.CheckState * 10 - Len(Lin))
        Prt.PutLine(Lin & "0    ", "")
        Prt.PutLine(New String(" ", 183 + PrtErgEisf.CheckState * 10) & "0    ", "")
        Prt.PutLine(New String(" ", 84) + "ΣΤΟΙΧΕΙΑ ΥΠΕΥΘΥΝΩΝ" + New String(" ", 85) + "0    ", "")
        Prt.PutLine("        Α' ΥΠΕΥΘΥΝΟΣ                      Β' ΥΠΕΥΘΥΝΟΣ                                   Γ' ΥΠΕΥΘΥΝΟΣ" _
                    + New String(" ", 101) + "0    ", "")

        Lin = "ΕΠΩΝΥΜΟ " & RstRslt.Fields(RstRslt.Fields.Count - 13).Value
        Lin = Lin + New String(" ", 183 + PrtErgEisf.CheckState * 10 - Len(Lin))
        Prt.PutLine(Lin & "0    ", "")
        Lin = "ΟΝΟΜΑ   " & RstRslt.Fields(RstRslt.Fields.Count - 12).Value
        Lin = Lin + New String(" ", 183 + PrtErgEisf.CheckState * 10 - Len(Lin))
        Prt.PutLine(Lin & "0    ", "")
        Lin = "Α.Φ.Μ.  " & RstRslt.Fields(RstRslt.Fields.Count - 11).Value
        Lin = Lin + New String(" ", 183 + PrtErgEisf.CheckState * 10 - Len(Lin))
        Prt.PutLine(Lin & "0    ", "")
        Lin = "Δ.Ο.Υ.  " & RstRslt.Fields(RstRslt.Fields.Count - 10).Value
        Lin = Lin + New String(" ", 183 + PrtErgEisf.CheckState * 10 - Len(Lin))
        Prt.PutLine(Lin & "0^   ", "")
        Lin = "     Αρ.Μητρώου      Αρ.Μητρώου                                                               Ονομα      Ονομα                           Ημέρες             Μέχρι      Από      Βαρέα  "
        ' The column headings gain a 10-character extra column when checked, matching the wider
        ' line width.
        If PrtErgEisf.CheckState = CheckState.Checked Then
            Lin = Lin + New String(" ", 10)
        End If
        Prt.PutLine(Lin & "0    ", "")
        Lin = "A/A  TEAYEK          IKA             Α.Φ.Μ.         Επώνυμο                        Ονομα      Πατέρα     Μητέρας    Ειδικότητα           Εργασ.  Αποδοχές  31/12/92  01/01/93  01/01/93"
        If PrtErgEisf.CheckState = CheckState.Checked Then
            Lin = Lin + " Εργ/τικες"
        End If
        Prt.PutLine(Lin & "0    ", "")
        Lin = "                                                                                                                                                             4 + 4     7 + 3  8,25+3,75"
        If PrtErgEisf.CheckState = CheckState.Checked Then
            Lin = Lin + "  Εισφορες"
        End If
        Prt.PutLine(Lin & "0^   ", "")
        ' Adds 23 to the page line count. ChgPage_PrtTEAYEK sets LinNo to 0 before calling here,
        ' so a new page starts at 23.
        LinNo = LinNo + 23
    End Sub

    ''' <summary>
    ''' Prints the three total lines only when Sums(1) is non-zero, and clears both sums in every
    ''' case. Amounts are whole cents and are divided by 100 for display.
    ''' </summary>
    Private Sub PrtSums_PrtTEAYEK(ByRef Prt As Lbprint, ByRef Sums() As Integer, ByRef LinNo As Short, ByRef RstRslt As ADODB.Recordset, ByRef Prtkin As Lbprog.Kinrec, ByRef K As Byte, ByRef L As Byte)
        If Sums(1) Then
            If Not LinNo < 51 Then
                LinNo = 55
                ChgPage_PrtTEAYEK(Prt, LinNo, RstRslt, Prtkin, K, L)
            End If
            Prt.PutLine(New String(" ", 183 + PrtErgEisf.CheckState * 10) & "0^   ", "")
            Lin = New String(" ", 116) & "Σύνολο:                     "
            ' Sums(0)=1234567 formats to 12,345.67, which is nine characters. 123456789 gives
            ' 1,234,567.89, twelve characters, so it is replaced by nine asterisks and the column
            ' keeps its width.
            Wstr = Format(Sums(0) / 100, "##,##0.00")
            If Len(Wstr) > 9 Then Wstr = New String("*", 9)
            ' Right-aligns the amount in nine columns; "5.00" gets five leading spaces.
            Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
            Lin = Lin & Wstr
            Lin = Lin + New String(" ", 183 + PrtErgEisf.CheckState * 10 - Len(Lin))
            Prt.PutLine(Lin & "0    ", "")
            Lin = New String(" ", 116) & "Σύνολο Εισφορών:            "
            Wstr = Format(Sums(1) / 100, "##,##0.00")
            If Len(Wstr) > 9 Then Wstr = New String("*", 9)
            Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
            Lin = Lin & Wstr
            Lin = Lin + New String(" ", 183 + PrtErgEisf.CheckState * 10 - Len(Lin))
            Prt.PutLine(Lin & "0    ", "")
            Lin = New String(" ", 116) & "Σύνολο Καταβλητέο:          "
            ' The payable total prints Sums(1), the same value as the contribution total.
            Wstr = Format(Sums(1) / 100, "##,##0.00")
            If Len(Wstr) > 9 Then Wstr = New String("*", 9)
            Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
            Lin = Lin & Wstr
            Lin = Lin + New String(" ", 183 + PrtErgEisf.CheckState * 10 - Len(Lin))
            Prt.PutLine(Lin & "0#   ", "")
            ' Resets the line count after the closing "0#" line, so the next company counts from
            ' the top.
            LinNo = 0
        End If
        Sums(0) = 0 : Sums(1) = 0
    End Sub

    ''' <summary>
    ''' Starts a new page once 55 lines are used. It emits a blank full-width line tagged 0#, resets
    ''' LinNo and reprints the header, which advances LinNo to 23.
    ''' </summary>
    Private Sub ChgPage_PrtTEAYEK(ByRef Prt As Lbprint, ByRef LinNo As Short, ByRef RstRslt As ADODB.Recordset, ByRef Prtkin As Lbprog.Kinrec, ByRef K As Byte, ByRef L As Byte)
        If LinNo >= 55 Then
            Prt.PutLine(New String(" ", 183 + PrtErgEisf.CheckState * 10) & "0#   ", "")
            LinNo = 0
            PrtComp_PrtTEAYEK(Prt, RstRslt, Prtkin, K, LinNo, L)
        End If
    End Sub

    Private Sub PrtTATTA()
        Dim RstRslt As New ADODB.Recordset
        Dim Prt As New Lbprint
        Dim Prtkin As Lbprog.Kinrec
        Dim FoundRec, FoundPrint As Boolean
        ' Filled by GetTameia with up to 100 fund codes and their data. Index M below runs over
        ' all 100 entries.
        Dim Tams(99), TamDesc(99) As String
        Dim Apas(99) As Byte
        Dim TamSum(99) As Integer
        Dim M As Byte
        Dim LinNo As Short
        Dim PrintMonth As Byte
        ' Per-company accumulators passed to the print helpers; they are cleared once here.
        Dim Sums(3) As Object
        Dim ComSums(5) As Object
        Dim Bksmark As Object
        Dim ccc As Byte
        Dim Tmp As String

        Prtkin.Initialize()
        Tmp = ""
        LinNo = 0
        FoundPrint = False
        For I = 0 To 3 : Sums(I) = 0 : Next I
        For I = 0 To 5 : ComSums(I) = 0 : Next I
        GetTameia(Tams, TamDesc, Apas, TamSum)
        ' Year and month come from Val of the text boxes, so non-numeric text yields 0. The query
        ' keeps only rows with OthPrg 0 and Kapod in the listed codes. Eidik is looked up in Codes
        ' under the key '01' plus the employee's Eeidik.
        Sql = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth," _
            & "Kins.Kapod,Kins.Kypo,Ergaz.Eepon,Ergaz.Eonoma," _
            & "Ergaz.EonomPat,Ergaz.EonomMht,Ergaz.EariMhtr," _
            & "(Select Cline From Codes Where Ccode='01'+Ergaz.Eeidik) As Eidik," _
            & "Ergaz.EariMhtr1,Company.Cepon,Company.Camt" _
            & " From (Kins Inner Join Ergaz On Ergaz.Ccode=Kins.Ccode And Ergaz.Ecode=Kins.Ecode)" _
            & " Inner Join Company On Company.Ccode=Kins.Ccode" _
            & " Where Kins.OthPrg=0 And Kins.Kapod In (0,1,2,3,6,8)" _
            & " And Kins.Ketos=" & Val(Etos.Text) _
            & " And Kins.Kmonth=" & Val(Mon(0).Text)
        ' A non-empty SqlComp replaces all range filters. Otherwise each filter is added only when
        ' one of its bounds or its pattern is filled, and the Kypo range is considered only inside
        ' the company branch. Single quotes are doubled so each value stays inside its SQL
        ' literal.
        If SqlComp = "" Then
            If Trim(C(0)) <> "" Or Trim(C(1)) <> "" Or Trim(C(2)) <> "" Then
                Sql = Sql + " And Kins.Ccode>='" + Replace(C(0), "'", "''") + "' And Kins.Ccode<='" + Replace(C(1), "'", "''") + "'"
                ' A pattern of ten asterisks means no Like filter on the company code.
                If Ccode(2).Text <> New String("*", 10) Then Sql = Sql + " And Kins.Ccode Like '" + Replace(C(2), "'", "''") + "'"
                If Trim(Y(0)) <> "" Or Trim(Y(1)) <> "" Or Trim(Y(2)) <> "" Then
                    Sql = Sql + " And Kins.Kypo>='" + Replace(Y(0), "'", "''") + "' And Kins.Kypo<='" + Replace(Y(1), "'", "''") + "'"
                    If Ycode(2).Text <> New String("*", 4) Then
                        Sql = Sql + " And Kins.Kypo Like '" + Replace(Y(2), "'", "''") + "'"
                    End If
                End If
            End If
            ' A pattern of ten asterisks alone does not trigger the employee filter.
            If Trim(E(0)) <> "" Or Trim(E(1)) <> "" Or (Trim(E(2)) <> "" And E(2) <> New String("*", 10)) Then
                Sql = Sql + " And Kins.Ecode>='" + Replace(E(0), "'", "''") + "' And Kins.Ecode<='" + Replace(E(1), "'", "''") + "'"
                If Ecode(2).Text <> New String("*", 10) Then
                    Sql = Sql + " And Kins.Ecode Like '" + Replace(E(2), "'", "''") + "'"
                End If
            End If
        Else
            Sql = Sql + SqlComp
        End If

        ' Index 9 means no Kapod filter. Any other index is used directly as the code, so index 3
        ' adds Kapod=3.
        If Apod.SelectedIndex <> 9 Then Sql = Sql + " And Kapod=" & Apod.SelectedIndex
        ' Both orderings keep each company's rows together, which the per-company loop below
        ' depends on. Without SumYpo, rows within a company are also grouped by Kypo.
        If SumYpo.CheckState = CheckState.Unchecked Then
            Sql = Sql + " Order By Kins.Ccode,Kins.Kapod,Kins.Kypo,Ergaz.Eepon"
        Else
            Sql = Sql + " Order By Kins.Ccode,Kins.Kapod,Ergaz.Eepon"
        End If
        ' A static cursor gives a usable RecordCount and lets the loop return to a saved Bookmark.
        RstRslt.Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If RstRslt.RecordCount > 0 Then
            ' Bksmark marks the first row of the current company.
            RstRslt.MoveFirst() : Bksmark = RstRslt.Bookmark
            Do
                ' Two passes over the same company rows. ccc tells PrtOne_PrtTATTA which pass is
                ' running.
                For ccc = 0 To 1
                    RstRslt.Bookmark = Bksmark
                    Do
                        Prtkin.Ccode = RstRslt.Fields(0).Value
                        Prtkin.Ecode = RstRslt.Fields(1).Value
                        Prtkin.Ketos = RstRslt.Fields(2).Value
                        Prtkin.Kmonth = RstRslt.Fields(3).Value
                        Prtkin.Kapod = RstRslt.Fields(4).Value
                        ' Fills the remaining Prtkin data for the key just copied from the row.
                        Lbprog.LoadKinKin(Prtkin, False, True, True, False, False, False, False, False)
                        FoundRec = False
                        For I = 0 To 11
                            For M = 0 To 99
                                ' A row prints at most once per pass. The first of its 12 fund
                                ' slots that has a non-blank code, appears in Tams, and has a
                                ' non-zero sum of its four amounts triggers PrtOne_PrtTATTA, and
                                ' then both loops exit.
                                If Prtkin.KtamCod(I) = Tams(M) And Trim(Prtkin.KtamCod(I)) <> "" And Prtkin.KergazAx(I, 0) + Prtkin.KergodAx(I, 0) + Prtkin.KergazAx(I, 1) + Prtkin.KergodAx(I, 1) <> 0 Then
                                    PrtOne_PrtTATTA(FoundPrint, Prt, Tmp, RstRslt, Prtkin, PrintMonth, Sums, ccc, ComSums, LinNo)
                                    FoundRec = True : Exit For
                                End If
                            Next M
                            If FoundRec Then Exit For
                        Next I

                        RstRslt.MoveNext()
                        If RstRslt.EOF Then Exit Do
                        ' Ends the company's pass at end of data or when the next row's Ccode
                        ' differs from the Ccode of the row just processed. Tmp is cleared between
                        ' passes so the second pass starts fresh.
                        If Prtkin.Ccode <> RstRslt.Fields(0).Value Then
                            Exit Do
                        End If
                        FoundRec = False
                    Loop
                    Tmp = ""
                Next ccc
                ' After both passes the recordset sits on the next company's first row, or at EOF.
                ' Here ccc is 2, the value the For loop leaves behind. Sums and totals print once
                ' per company.
                PrtSums_PrtTATTA(Prt, Sums, LinNo, RstRslt, Prtkin, PrintMonth, ComSums, ccc)
                PrtTot_PrtTATTA(Prt, RstRslt, Prtkin, PrintMonth, ComSums)
                ' Saves the next company's first row for the following iteration.
                If Not RstRslt.EOF Then Bksmark = RstRslt.Bookmark
            Loop While Not RstRslt.EOF
            ' Report output is built only if at least one row was printed, using a 179-column
            ' title line.
            If FoundPrint Then
                Prt.FixTitles(New String(" ", 179) + "|", 0, True)
                Prt.Initprint(179, 1, 0, 0, True, True, False, "", "", "")
                Prt.PictPages()
            End If
        End If
        ' Also reached when the query returns no rows at all.
        If Not FoundPrint Then
            ErrMess(18, "", "", 0)
        End If
        RstRslt.Close() : RstRslt = Nothing
    End Sub

End Class
