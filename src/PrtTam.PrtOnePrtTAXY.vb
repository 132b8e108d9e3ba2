' Prints an employee insurance report as fixed-width 149-column lines on an Lbprint form, one line
' per recordset row. PrtOne_PrtTAXY is called for each row: on the first row it shows the print
' form. It then prints a header block through PrtComp_PrtTAXY whenever field 0, field 4 or field 5
' changes, and otherwise calls ChgPage_PrtTAXY. It formats the row's columns from the recordset,
' the Prtkin record and the Sone amounts, and adds each amount to running totals in Sums. Both
' methods build text in the shared Lin and Wstr strings and advance the caller's LinNo counter.
' Money values are kept in hundredths and divided by 100 only for display.
Partial Public Class PrtTam
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' RowFnd, Aa, LinNo, Sums and the O-prefixed group values are passed ByRef so they carry over
    ''' from row to row in the caller. Sdays is computed here and handed back but does not appear in
    ''' the printed line.
    ''' </summary>
    Private Sub PrtOne_PrtTAXY(ByRef RowFnd As Boolean, ByRef Prt As Lbprint, ByRef RstRslt As ADODB.Recordset,
                               ByRef Prtkin As Lbprog.Kinrec, ByRef Oapod As Byte, ByRef Oypo As String,
                               ByRef Ocomp As String, ByRef Aa As Short, ByRef Sdays As Integer,
                               ByRef Sums() As Integer, ByRef Snum As Integer, ByRef K As Byte,
                               ByRef Sone() As Integer, ByRef Stam As String, ByRef LinNo As Short, ByRef L As Byte)

        ' RowFnd is set true straight after, so the form is shown and titled only once, on the
        ' first row.
        If Not RowFnd Then
            Prt.MdiParent = Main
            Prt.Show()
            Prt.InitTitles("LbCompDt  ErgDt     KinDt     YpoDt     TamDt",
                           "Εταιρεία  Εργ/μενος Κιν.Μισθ. Υποκ/μα   Ταμείο")
        End If

        RowFnd = True
        ' The three group values are stored before PrtComp_PrtTAXY runs, so the next row is
        ' compared against this group. A change in field 5 starts a new header only while SumYpo
        ' is unchecked.
        If Oapod <> RstRslt.Fields(4).Value Or (Oypo <> RstRslt.Fields(5).Value And SumYpo.CheckState = CheckState.Unchecked) _
                                                                          Or (Ocomp = "" Or Ocomp <> RstRslt.Fields(0).Value) Then
            Ocomp = RstRslt.Fields(0).Value
            Oypo = RstRslt.Fields(5).Value
            Oapod = RstRslt.Fields(4).Value
            Call PrtComp_PrtTAXY(RstRslt, Prt, Prtkin, LinNo, L)
        Else
            Call ChgPage_PrtTAXY(LinNo, Prt, RstRslt, Prtkin, L)
        End If

        Aa += 1
        ' The serial number is right-aligned in 4 columns plus a space; Aa 7 gives "   7 ".
        Lin = New String(" ", 4 - Len(CStr(Aa))) + CStr(Aa) & " "
        ' TamPos picks a slice of fields 8 and 9. For example, TamPos 2 takes characters 21 to 30
        ' of field 8 and 11 to 15 of field 9, and the 15 characters are padded to 16.
        Lin = Lin & Mid(RstRslt.Fields(8).Value, TamPos * 10 + 1, 10) & Mid(RstRslt.Fields(9).Value, TamPos * 5 + 1, 5) _
                        & New String(" ", 16 - Len(Mid(RstRslt.Fields(8).Value, TamPos * 10 + 1, 10) & Mid(RstRslt.Fields(9).Value, TamPos * 5 + 1, 5)))
        Lin = Lin & Mid(RstRslt.Fields(6).Value, 1, 16) & New String(" ", 17 - Len(Mid(RstRslt.Fields(6).Value, 1, 16)))
        Lin = Lin & Mid(RstRslt.Fields(7).Value, 1, 5) & New String(" ", 6 - Len(Mid(RstRslt.Fields(7).Value, 1, 5)))
        Lin = Lin & Mid(RstRslt.Fields(RstRslt.Fields.Count - 11).Value, 1, 12) _
                        & New String(" ", 13 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 11).Value, 1, 12)))

        Sdays = Prtkin.Khmeres + ((Prtkin.KdtAsth(0) + Prtkin.KdtAsth(1) + Prtkin.KdtAsth(2) + Prtkin.KdtAsth(3) + Prtkin.KdtAsth(4) + Prtkin.KdtAsth(5)) * 100)

        ' Days are shown and added to Sums(0) only when Kapod is 0 or 6; any other Kapod prints 0.
        If Prtkin.Kapod = 0 Or Prtkin.Kapod = 6 Then
            Wstr = Format(Prtkin.Kdays, "##0")
            Sums(0) += Prtkin.Kdays
        Else
            Wstr = "0"
        End If
        ' A value wider than its column is printed as asterisks instead of being cut off; Kdays
        ' 1234567 formats to 7 characters and becomes "******". Every column below follows the
        ' same rule.
        If Len(Wstr) > 6 Then Wstr = New String("*", 6)
        Wstr = New String(" ", 6 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "

        If Prtkin.IeisfTekm = 1 And Prtkin.IamoibTekm = 1 Then
            Select Case Prtkin.IypalOrom
                Case 0
                    Wstr = Format(Prtkin.Iklash / 100, "###,##0.00")
                Case 1
                    Wstr = Format(Prtkin.Iklash * 0.25, "###,##0.00")
                Case 2
                    Wstr = Format((Prtkin.Iklash / Prtkin.IergHours) * 10, "###,##0.00")
            End Select
            ' The formatted rate is parsed back into hundredths, so "40.00" sets Snum to 4000.
            Snum = CSng(Wstr) * 100
        Else
            ' IergApod is printed when it exceeds Ksepidomata(0) or when IactSymb is 0; otherwise
            ' Ksepidomata(0) is printed, which also covers the case where the two are equal.
            If Prtkin.IergApod > Prtkin.Ksepidomata(0) Or Prtkin.IactSymb = 0 Then
                Wstr = Format(Prtkin.IergApod / 100, "###,##0.00")
            Else
                Wstr = Format(Prtkin.Ksepidomata(0) / 100, "###,##0.00")
            End If
        End If
        ' For hourly records (IypalOrom 2) with Kapod 3 or 6, a nonzero Korom replaces whatever
        ' rate was chosen above.
        If Prtkin.IypalOrom = 2 And Prtkin.Korom <> 0 And (Prtkin.Kapod = 3 Or Prtkin.Kapod = 6) Then _
            Wstr = Format(Prtkin.Korom / 100, "###,##0.00")
        If Len(Wstr) > 10 Then Wstr = New String("*", 10)
        Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "

        ' The loop walks K from 0 to 29 and always adds both Ksposo entries. Kaxia is added only
        ' for K 0 to 11, and KepidAxia only for K 0 to 4 where KepAsf(K) is 1.
        If Prtkin.IeisfTekm = 0 Then
            Snum = Prtkin.Kprim + Prtkin.Kanadrom + Prtkin.KprosDoro + Prtkin.Kisol
            K = 0
            Do
                Snum = Snum + Prtkin.Ksposo(K, 0) + Prtkin.Ksposo(K, 1)
                If K <= 11 Then Snum = Snum + Prtkin.Kaxia(K)
                If K <= 4 Then If Prtkin.KepAsf(K) = 1 Then Snum = Snum + Prtkin.KepidAxia(K)
                K += 1
            Loop Until K >= 30
            Sums(1) += Snum
            Wstr = Format(Snum / 100, "###,##0.00")
        Else
            Wstr = "0"
        End If
        If Len(Wstr) > 10 Then Wstr = New String("*", 10)
        Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "

        ' When IeisfTekm is 0, Snum still holds the previous column's sum, so this column equals
        ' that sum plus Kmisthos, Kaxia3 and Kepidoma.
        If Prtkin.IeisfTekm = 0 Then
            Snum = Snum + Prtkin.Kmisthos + Prtkin.Kaxia3 + Prtkin.Kepidoma
        Else
            Select Case Prtkin.IypalOrom
                Case 0, 1
                    If Prtkin.Kdays <> 0 And (Prtkin.Kapod = 0 Or Prtkin.Kapod > 3) Then
                        ' Iklash is a day's pay in cents, Kdays whole days and Khmeres thousandths of a
                        ' day. For example, Iklash 4000 and Kdays 25 give 1,000.00.
                        Wstr = Format(Prtkin.Iklash * (Prtkin.Kdays / 100), "###,##0.00")
                    Else
                        ' This branch is used when Kdays is 0 or Kapod is 1 to 3. For example,
                        ' Iklash 4000 with Khmeres 12500 gives 4000 × 0.125 = 500.00.
                        Wstr = Format(Prtkin.Iklash * (Prtkin.Khmeres / 100000), "###,##0.00")
                    End If
                Case 2
                    Wstr = Format(Prtkin.Iklash * ((Prtkin.Khour / 100 _
                               + Prtkin.KhrAsth(0) + Prtkin.KhrAsth(1) + Prtkin.KhrAsth(2) + Prtkin.KhrAsth(3) + Prtkin.KhrAsth(4) + Prtkin.KhrAsth(5)) _
                               / 6667), "###,##0.00")
            End Select
            ' The displayed amount is parsed back into hundredths, so Sums(2) adds exactly the
            ' value that was printed.
            Snum = CSng(Wstr) * 100
        End If
        Sums(2) += Snum
        Wstr = Format(Snum / 100, "###,##0.00")

        If Len(Wstr) > 10 Then Wstr = New String("*", 10)
        Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "

        ' The employee column is Sone(0) − Sone(2), the employer column is Sone(1) − Sone(3), and
        ' the fixed column is Sone(2) + Sone(3). The three together equal Sone(0) + Sone(1), the
        ' total printed after them.
        Snum = Sone(0) - Sone(2)
        Sums(3) += Snum
        Wstr = Format(Snum / 100, "##,##0.00")
        If Len(Wstr) > 9 Then Wstr = New String("*", 9)
        Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "

        Snum = Sone(1) - Sone(3)
        Sums(4) += Snum
        Wstr = Format(Snum / 100, "##,##0.00")
        If Len(Wstr) > 9 Then Wstr = New String("*", 9)
        Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "

        Snum = Sone(2) + Sone(3)
        Sums(5) += Snum
        Wstr = Format(Snum / 100, "##,##0.00")
        ' This column is only 6 wide, so 999.99 still fits, but 1,234.56 (8 characters) prints as
        ' asterisks.
        If Len(Wstr) > 6 Then Wstr = New String("*", 6)
        Wstr = New String(" ", 6 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "

        'Cherge----------------------
        Snum = Sone(0) + Sone(1)
        Sums(6) += Snum
        Wstr = Format(Snum / 100, "##,##0.00")
        If Len(Wstr) > 9 Then Wstr = New String("*", 9)
        Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "
        ' The same total is printed a second time as the payable column and is summed separately
        ' into Sums(7).
        Sums(7) += Snum
        Wstr = Format(Snum / 100, "##,##0.00")
        If Len(Wstr) > 9 Then Wstr = New String("*", 9)
        Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "

        Lin = Lin & Stam & New String(" ", 3 - Len(Stam))

        ' Padding to 149 puts the 5-character suffix at the same position on every line. Row lines
        ' use "0    ", while the title and the last heading line use "0^   ".
        Lin = Lin & New String(" ", 149 - Len(Lin))
        ' The second argument is built from 47-wide segments: field 0; then fields 0 and 1, 10
        ' wide each; then the same plus field 2, field 3 zero-padded to two digits and field 4
        ' (field 3 = 7 gives "07"); and, only while SumYpo is unchecked, fields 0 and 5, 10 wide
        ' each.
        Prt.PutLine(Lin + "0    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) _
                     & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) _
                     & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)) _
                     & New String(" ", 47 - Len(RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) _
                     & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)))) _
                     & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) _
                     & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)) _
                     & CStr(RstRslt.Fields(2).Value) & IIf(RstRslt.Fields(3).Value <= 9, "0", "") _
                     & CStr(RstRslt.Fields(3).Value) & CStr(RstRslt.Fields(4).Value) _
                     & New String(" ", 47 - Len(RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) _
                     & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)) _
                     & CStr(RstRslt.Fields(2).Value) & IIf(RstRslt.Fields(3).Value <= 9, "0", "") _
                     & CStr(RstRslt.Fields(3).Value) & CStr(RstRslt.Fields(4).Value))) _
                     & IIf(SumYpo.CheckState = CheckState.Unchecked, RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) _
                     & RstRslt.Fields(5).Value & New String(" ", 10 - Len(RstRslt.Fields(5).Value)), ""))

        ' LinNo counts printed lines and is shared with the header and page-change routines.
        LinNo += 1

    End Sub

    ''' <summary>
    ''' Prints the title, three company detail lines and two column heading lines for a new group.
    ''' The company details are read from fields counted back from the last field.
    ''' </summary>
    Private Sub PrtComp_PrtTAXY(ByRef RstRslt As ADODB.Recordset, ByRef Prt As Lbprint, ByRef Prtkin As Lbprog.Kinrec,
                                ByRef LinNo As Short, ByRef L As Byte)


        Lin = "Κατάσταση Ασφάλισης Προσωπικού " & Etos.Text & "/" & Mon(0).Text & " " & Lbprog.FixApod(Prtkin.Kapod)
        ' The "/" yields a Double that New String rounds to an even integer. A 60-character title
        ' gives 44.5, which rounds to 44 leading spaces, and the line is then padded to 149.
        Lin = New String(" ", (149 - Len(Lin)) / 2) & Lin
        Lin = Lin & New String(" ", 149 - Len(Lin))
        Prt.PutLine(Lin + "0^   ", "")

        ' Each detail line has columns starting at positions 52, 95 and 116; each segment is
        ' padded up to the next start.
        Lin = "Επών.Επιχ.:" & RstRslt.Fields(RstRslt.Fields.Count - 7).Value
        Lin = Lin & New String(" ", 52 - Len(Lin))
        Lin = Lin & "Είδος Επιχ.:" & Mid(RstRslt.Fields(RstRslt.Fields.Count - 6).Value, 1, 30)
        Lin = Lin & New String(" ", 95 - Len(Lin))
        ' While SumYpo is unchecked, phone, address and city come from Count−8, Count−10 and
        ' Count−9. When it is checked, they come from Count−12, Count−14 and Count−13.
        Lin = Lin & "Τηλ.:" & IIf(SumYpo.CheckState = CheckState.Unchecked, _
                             RstRslt.Fields(RstRslt.Fields.Count - 8).Value, RstRslt.Fields(RstRslt.Fields.Count - 12).Value)
        Lin = Lin & New String(" ", 116 - Len(Lin))
        ' The last field is read as ten 24-character entries: a 4-character code, then a
        ' 13-character number. The first entry whose code equals EidTam.Text supplies the number.
        ' L is ByRef, so the caller gets back the matching index, or 10 when nothing matches and
        ' no number is printed.
        For L = 0 To 9
            If EidTam.Text = Mid(RstRslt.Fields(RstRslt.Fields.Count - 1).Value, L * 24 + 1, 4) Then
                Lin = Lin & "Αρ.Μητρ.Εργ.:" _
                           & Mid(RstRslt.Fields(RstRslt.Fields.Count - 1).Value, L * 24 + 5, 13)
                Exit For
            End If
        Next L
        Lin = Lin & New String(" ", 149 - Len(Lin))

        Prt.PutLine(Lin + "0    ", "")

        'Dikast------------------------------------------------------------------------
        Lin = "Υπεύθυνος :" & Trim(RstRslt.Fields(RstRslt.Fields.Count - 5).Value) & " " & Strings.Left(RstRslt.Fields(RstRslt.Fields.Count - 4).Value, 10)
        Lin = Lin & New String(" ", 52 - Len(Lin))
        Lin = Lin & "Διεύθυνση  :" & IIf(SumYpo.CheckState = CheckState.Unchecked, _
                            RstRslt.Fields(RstRslt.Fields.Count - 10).Value, RstRslt.Fields(RstRslt.Fields.Count - 14).Value)

        Lin = Lin & New String(" ", 95 - Len(Lin))
        Lin = Lin & "Πόλη:" & IIf(SumYpo.CheckState = CheckState.Unchecked,
                            RstRslt.Fields(RstRslt.Fields.Count - 9).Value, RstRslt.Fields(RstRslt.Fields.Count - 13).Value)

        Lin = Lin & New String(" ", 116 - Len(Lin))
        Lin = Lin & "        Εδρα:" & RstRslt.Fields(RstRslt.Fields.Count - 3).Value
        Lin = Lin & New String(" ", 149 - Len(Lin))

        Prt.PutLine(Lin + "0    ", "")

        ' The tax number is aligned under the 116-column field start used on the lines above.
        Lin = New String(" ", 116)
        Lin = Lin & "      A.Φ.M.:" & RstRslt.Fields(RstRslt.Fields.Count - 2).Value
        Lin = Lin & New String(" ", 149 - Len(Lin))

        Prt.PutLine(Lin + "0    ", "")

        ' These are the two heading lines over the detail columns; the second one ends with the
        ' "0^   " suffix.
        Lin = "           Σ τ ο ι χ ε ί α     Ε ρ γ α ζ ό μ ε ν ο υ     Ημέρες   Α   π   ο   δ   ο   χ   έ   ς       Ε ι σ φ ο ρ έ ς                           Κατ "

        Prt.PutLine(Lin + "0    ", "")

        Lin = "A/A  Α.Μ.            Επώνυμο          Ονομα Ειδικότητα   Εργασ.    Βασικές     Λοιπές     Σύνολο Εργ/μενου  Εργοδότη  Πάγιο    Σύνολο Καταβ/τεo Ασφ "

        Prt.PutLine(Lin + "0^   ", "")

        LinNo += 8

    End Sub

#Region " Windows Form Designer generated code "

#End Region

End Class
