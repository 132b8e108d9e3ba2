' Prints a paginated report of contributions with one detail line per recordset row, grouped by
' company and period. For each row, PrtOne_PrtTEAYET either closes the previous group with a
' totals line and starts a new header, or checks whether a page break is due, and then prints the
' row. The Sums array holds the running group totals in four slots: pay, days, employee and
' employer contributions. The totals printer clears these slots after each group. LinNo counts the
' lines used on the current page, and Lin and Wstr are form-level buffers that every method here
' overwrites.
Partial Public Class PrtTam
    Inherits System.Windows.Forms.Form

    Private Sub PrtOne_PrtTEAYET(ByRef RowFnd As Boolean, ByRef Prt As Lbprint, ByRef Prtkin As Lbprog.Kinrec, ByRef RstRslt As ADODB.Recordset, ByRef Oapod As Byte, ByRef Sums() As Integer, ByRef LinNo As Short, ByRef L As Byte, ByRef Ocomp As String, ByRef Oypo As String)
        ' The print form is shown and given its titles only on the first row, because RowFnd stays
        ' True for the rest of the run.
        If Not RowFnd Then
            Prt.MdiParent = Main : Prt.Show()
            Prt.InitTitles("LbCompDt  ErgDt     KinDt     YpoDt", "Εταιρεία  Εργ/μενος Κιν.Μισθ. Υποκ/μα")
        End If
        RowFnd = True
        ' A new group starts on the first row (Ocomp empty), or when field 0 or field 4 changes. A
        ' change in field 5 also starts one, but only while SumYpo is unchecked.
        If Oapod <> RstRslt.Fields(4).Value Or (Oypo <> RstRslt.Fields(5).Value And SumYpo.CheckState = CheckState.Unchecked) Or (Ocomp = "" Or Ocomp <> RstRslt.Fields(0).Value) Then
            ' Totals must be printed before the stored keys are replaced, and the new header reads
            ' the current row.
            PrtSums_PrtTEAYET(Prt, Sums, LinNo, L, Prtkin, RstRslt)
            PrtComp_PrtTEAYET(Prt, Prtkin, RstRslt, LinNo, L)
            Ocomp = RstRslt.Fields(0).Value
            Oypo = RstRslt.Fields(5).Value
            Oapod = RstRslt.Fields(4).Value
        Else : ChgPage_PrtTEAYET(Prt, LinNo, Prtkin, RstRslt, L)
        End If
        ' TamPos picks which slot to read: a 10-character slice of field 9 and a 5-character slice
        ' of field 10. For example, TamPos=2 takes characters 21–30 and 11–15. Together they are
        ' padded to 16 columns.
        Lin = Mid(RstRslt.Fields(9).Value, TamPos * 10 + 1, 10) & Mid(RstRslt.Fields(10).Value, TamPos * 5 + 1, 5) & Space(16 - Len(Mid(RstRslt.Fields(9).Value, TamPos * 10 + 1, 10) & Mid(RstRslt.Fields(10).Value, TamPos * 5 + 1, 5)))
        ' Each text field is cut to one character less than its column width, so at least one
        ' space always separates the columns.
        Lin = Lin & Mid(RstRslt.Fields(6).Value, 1, 23) & Space(24 - Len(Mid(RstRslt.Fields(6).Value, 1, 23)))
        Lin = Lin & Mid(RstRslt.Fields(7).Value, 1, 11) & Space(12 - Len(Mid(RstRslt.Fields(7).Value, 1, 11)))
        Lin = Lin & Mid(RstRslt.Fields(8).Value, 1, 11) & Space(12 - Len(Mid(RstRslt.Fields(8).Value, 1, 11)))
        Lin = Lin & Mid(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, 1, 12) & Space(13 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, 1, 12)))
        Dim Poso, Hmeres As Integer
        ' Pay is built in hundredths in one of two ways: as a sum of pay components when IeisfTekm
        ' is zero, or from Iklash otherwise.
        If Prtkin.IeisfTekm = 0 Then
            '≡≡═══> Υπολογισμός απολαβών - αποστολή εκτύπωση
            Poso = Prtkin.Kmisthos + Prtkin.Kprim + Prtkin.Kanadrom + Prtkin.KprosDoro + Prtkin.Kaxia3 + Prtkin.Kepidoma + Prtkin.Kisol
            Dim J As Byte
            For J = 0 To 28
                ' Loop entry J is skipped when character J+2 of Kstype is "Α". Kaxia contributes
                ' only its first 12 entries, and KepidAxia only its first 5, each of those only
                ' when its KepAsf flag equals 1.
                If Mid(Prtkin.Kstype, J + 2, 1) <> "Α" Then Poso = Poso + Prtkin.Ksposo(J, 0) + Prtkin.Ksposo(J, 1)
                If J <= 11 Then Poso = Poso + Prtkin.Kaxia(J)
                If J <= 4 Then If Prtkin.KepAsf(J) = 1 Then Poso = Poso + Prtkin.KepidAxia(J)
            Next
        Else
            Select Case Prtkin.IypalOrom
                Case 0, 1
                    ' Kdays is used when it is nonzero and Kapod is 0 or greater than 3. Otherwise
                    ' Khmeres is used.
                    If Prtkin.Kdays <> 0 And (Prtkin.Kapod = 0 Or Prtkin.Kapod > 3) Then
                        Wstr = Format(Prtkin.Iklash * (Prtkin.Kdays / 100), "###,##0.00")
                    Else : Wstr = Format(Prtkin.Iklash * (Prtkin.Khmeres / 100000), "###,##0.00")
                    End If
                Case 2 ' Prim times Days (Ores/ Asfaleia minutes) / 6667 
                    Wstr = Format(Prtkin.Iklash * ((Prtkin.Khour / 100 + Prtkin.KhrAsth(0) + Prtkin.KhrAsth(1) + Prtkin.KhrAsth(2) + Prtkin.KhrAsth(3) + Prtkin.KhrAsth(4) + Prtkin.KhrAsth(5)) / 6667), "###,##0.00")
            End Select
            ' The formatted text is converted back and multiplied by 100, so this path also yields
            ' hundredths. The rounding to two decimals comes from the Format call. For example,
            ' "1,234.56" gives 123456.
            Poso = CInt(CSng(Wstr) * 100)
        End If
        Sums(0) = Sums(0) + Poso
        Wstr = Format(Poso / 100, "###,##0.00")
        ' A value too wide for its column becomes asterisks, which keeps the layout fixed. For
        ' example, 12,345,678.90 is 13 characters, so it prints as ten asterisks.
        If Len(Wstr) > 10 Then Wstr = New String("*", 10)
        Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "
        Hmeres = Prtkin.Khmeres + (Prtkin.KdtAsth(0) + Prtkin.KdtAsth(1) + Prtkin.KdtAsth(2) + Prtkin.KdtAsth(3) + Prtkin.KdtAsth(4) + Prtkin.KdtAsth(5)) * 100
        ' Days are printed and added to Sums(1) only when Kapod is 0 or 6. In every other case 0
        ' is printed.
        If Prtkin.Kapod = 0 Or Prtkin.Kapod = 6 Then Wstr = Format(Prtkin.Kdays, "##0") : Sums(1) = Sums(1) + Prtkin.Kdays Else Wstr = "0"
        If Len(Wstr) > 6 Then Wstr = New String("*", 6)
        Wstr = New String(" ", 6 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "
        Poso = Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)
        Sums(2) = Sums(2) + Poso
        Wstr = Format(Poso / 100, "##,##0.00")
        If Len(Wstr) > 9 Then Wstr = New String("*", 9)
        Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "
        Poso = Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)
        Sums(3) = Sums(3) + Poso
        Wstr = Format(Poso / 100, "##,##0.00")
        If Len(Wstr) > 9 Then Wstr = New String("*", 9)
        Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "
        If Prtkin.Kbarea(I) = 0 Then Lin = Lin & "A     " Else Lin = Lin & "B     "
        If Prtkin.IorioAsf = 0 Then Lin = Lin & "N      " Else Lin = Lin & "Π      "
        ' This per-row total is printed but not accumulated. The totals line recomputes it from
        ' Sums(2)+Sums(3).
        Poso = Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1) + Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)
        Wstr = Format(Poso / 100, "###,##0.00")
        If Len(Wstr) > 9 Then Wstr = New String("*", 9)
        Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "
        Lin = Lin & New String(" ", 137)
        ' The second argument is built from fields 0–5, padded to fixed widths. Field 3 gets a
        ' leading zero when it is 9 or less, and field 5 is appended only while SumYpo is
        ' unchecked, matching the grouping rule.
        Prt.PutLine(Lin & "0    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)) & New String(" ", 47 - Len(RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)))) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)) & CStr(RstRslt.Fields(2).Value) & IIf(RstRslt.Fields(3).Value <= 9, "0", "") & CStr(RstRslt.Fields(3).Value) & CStr(RstRslt.Fields(4).Value) & New String(" ", 47 - Len(RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)) & CStr(RstRslt.Fields(2).Value) & IIf(RstRslt.Fields(3).Value <= 9, "0", "") & CStr(RstRslt.Fields(3).Value) & CStr(RstRslt.Fields(4).Value))) & IIf(SumYpo.CheckState = CheckState.Unchecked, RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(5).Value & New String(" ", 10 - Len(RstRslt.Fields(5).Value)), ""))
        ' Each detail row adds one to LinNo, which ChgPage_PrtTEAYET compares against 44.
        LinNo = LinNo + 1
    End Sub

    ''' <summary>
    ''' Prints the page header, the company title from the second-to-last field, the employer
    ''' number, the period and the column headings. It then raises LinNo by 13.
    ''' </summary>
    Private Sub PrtComp_PrtTEAYET(ByRef Prt As Lbprint, ByRef Prtkin As Lbprog.Kinrec, ByRef RstRslt As ADODB.Recordset, ByRef LinNo As Short, ByRef L As Byte)
        Prt.PutLine("        ΕΛΛΗΝΙΚΗ ΔΗΜΟΚΡΑΤΙΑ" & New String(" ", 167 - 57 - 0) & "0    ", "")
        Prt.PutLine("   ΤΑΜΕΙΟ ΕΠΙΚΟΥΡΙΚΗΣ ΑΣΦΑΛΙΣΕΩΣ" & New String(" ", 167 - 62 - 0) & "0    ", "")
        Prt.PutLine("    ΥΠΑΛΛΗΛΩΝ ΕΜΠΟΡΙΟΥ ΤΡΟΓΙΜΩΝ                                          Αριθμός Λογαριασμού" & New String(" ", 167 - 122 - 0) & "0    ", "")
        Prt.PutLine("ΘΕΟΦΑΝΟΥΣ 19-21 ΑΜΠΕΛΟΚΗΠΟΙ ΤΗ 11523                            ΕΘΝΙΚΗΣ ΤΡΑΠΕΖΑΣ (Κεντρικο) 545742-41" & New String(" ", 167 - 124 - 7) & "0    ", "")
        Prt.PutLine("       ΤΗΛΕΦΩΝΟ 210 6454140" & New String(" ", 167 - 57 - 0) & "0    ", "")
        Prt.PutLine("     E-Mail teayet@otenet.gr" & New String(" ", 167 - 58 - 0) & "0    ", "")
        Prt.PutLine(New String(" ", 48 - 10 - 0) & "ΚΑΤΑΣΤΑΣΗ ΑΣΦΑΛΙΣΤIΚΩΝ ΕΙΣΦΟΡΏΝ υπερ Τ.Ε.Α.Υ.Ε. Τροφίμων" & New String(" ", 167 - 124 - 0) & "0^   ", "")
        Lin = "Τίτλος Επιχείρησης:" & RstRslt.Fields(RstRslt.Fields.Count - 2).Value
        Lin = Lin & New String(" ", 60 - Len(Lin)) & "A.M. Εργοδότη:"
        ' The last field holds up to ten 24-character entries, each a 4-character code followed by
        ' a 20-character number. The number is taken from the entry whose code equals EidTam.Text.
        ' With L=1, the code is characters 25–28 and the number is characters 29–48. If no entry
        ' matches, the number stays blank. L is ByRef, so the caller's L is overwritten.
        For L = 0 To 9
            If EidTam.Text = Mid(RstRslt.Fields(RstRslt.Fields.Count - 1).Value, L * 24 + 1, 4) Then
                Lin = Lin & Mid(RstRslt.Fields(RstRslt.Fields.Count - 1).Value, L * 24 + 5, 20)
                Exit For
            End If
        Next
        ' The line is padded to 137 columns before the five-character trailer.
        Lin = Lin & New String(" ", 146 - 9 - Len(Lin))
        Prt.PutLine(Lin & "0    ", "")
        Lin = "Χρονική Περίοδος:" & Val(Mon(0).Text) & "/" & Val(Etos.Text) & " " & Lbprog.FixApod(Prtkin.Kapod)
        Lin = Lin & New String(" ", 146 - 9 - Len(Lin))
        Prt.PutLine(Lin & "0    ", "")
        Lin = "                                                                                 Σύνολο   Ημ/    Ε ι σ φ ο ρ έ ς   Απλά  Ενδ/ξη  Σύνολο  "
        Prt.PutLine(Lin & "0    ", "")
        Lin = "A.M.            Επώνυμο                 Ονομα       Πατρώνυμο   Ειδικότητα     Αποδοχών   σθια  Εργαζομ.  Εργοδότη Βαρέα Ασφαλ.  Εισφορών"
        Prt.PutLine(Lin & "0^   ", "") : LinNo = LinNo + 13
    End Sub

    Private Sub PrtSums_PrtTEAYET(ByRef Prt As Lbprint, ByRef Sums() As Integer, ByRef LinNo As Short, ByRef L As Byte, ByRef Prtkin As Lbprog.Kinrec, ByRef RstRslt As ADODB.Recordset)
        ' A totals line is printed only if there are contributions, but the sums are cleared in
        ' either case.
        If Sums(2) + Sums(3) <> 0 Then 'Εάν υπάρχουν αθροίσματα
            ' With 42 or more lines already used, LinNo is forced to 44 so the page breaks before
            ' the totals are printed.
            If LinNo >= 42 Then LinNo = 44 : ChgPage_PrtTEAYET(Prt, LinNo, Prtkin, RstRslt, L)
            Prt.PutLine(New String(" ", 167 - 30 - 0) & "0^   ", "") : Lin = New String(" ", 167 - 90 - 0)
            Wstr = Format(Sums(0) / 100, "##,##0.00") : If Len(Wstr) > 10 Then Wstr = New String("*", 10)
            Wstr = New String(" ", 10 - Len(Wstr)) & Wstr : Lin = Lin & Wstr & " "
            Wstr = Format(Sums(1), "##0") : If Len(Wstr) > 6 Then Wstr = New String("*", 6)
            Wstr = New String(" ", 6 - Len(Wstr)) & Wstr : Lin = Lin & Wstr & " "
            Wstr = Format(Sums(2) / 100, "##,##0.00") : If Len(Wstr) > 9 Then Wstr = New String("*", 9)
            Wstr = New String(" ", 9 - Len(Wstr)) & Wstr : Lin = Lin & Wstr & " "
            Wstr = Format(Sums(3) / 100, "##,##0.00") : If Len(Wstr) > 9 Then Wstr = New String("*", 9)
            Wstr = New String(" ", 9 - Len(Wstr)) & Wstr : Lin = Lin & Wstr & New String(" ", 14)
            Wstr = Format((Sums(2) + Sums(3)) / 100, "##,##0.00") : If Len(Wstr) > 9 Then Wstr = New String("*", 9)
            Wstr = New String(" ", 9 - Len(Wstr)) & Wstr : Lin = Lin & Wstr
            ' LinNo is reset because the caller prints a fresh header right after this.
            Prt.PutLine(Lin & "0#   ", "") : LinNo = 0
        End If : Sums(0) = 0 : Sums(1) = 0 : Sums(2) = 0 : Sums(3) = 0 'Κάνε μηδέν τα αθροίσματα
    End Sub

    Private Sub ChgPage_PrtTEAYET(ByRef Prt As Lbprint, ByRef LinNo As Short, ByRef Prtkin As Lbprog.Kinrec, ByRef RstRslt As ADODB.Recordset, ByRef L As Byte)
        ' At 44 lines, a closing line is printed and the count restarts. Reprinting the header
        ' then brings LinNo to 13.
        If LinNo >= 44 Then Prt.PutLine(New String(" ", 167 - 30 - 0) & "0#   ", "") : LinNo = 0 : PrtComp_PrtTEAYET(Prt, Prtkin, RstRslt, LinNo, L)
    End Sub

End Class
