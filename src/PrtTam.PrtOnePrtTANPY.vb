' Turns one recordset row into a fixed-width print line and sends it to the print form together
' with a key string built from the row's leading fields. Static variables keep the last group
' values and the row counters between calls, so the caller must pass RowFnd as False before the
' first row and keep passing the same arrays. When a group field changes, it calls
' PrtSums_PrtTANPY and then PrtComp_PrtTANPY; otherwise it calls ChgPage_PrtTANPY. Each amount
' column is added into its own Sums slot, and the combined column is also added into Tsum(J).
Partial Public Class PrtTam
    Inherits System.Windows.Forms.Form

    Private Sub PrtOne_PrtTANPY(ByRef RstRslt As ADODB.Recordset, _
                         ByRef Prtkin As Lbprog.Kinrec, _
                         ByRef J As Byte, _
                         ByRef Prt As Lbprint, _
                         ByRef Tcod() As String, _
                         ByRef Tpers() As String, _
                         ByRef RowFnd As Boolean, _
                         ByRef Tnum() As Byte, _
                         ByRef Sums() As Integer, _
                         ByRef Snum As Integer, _
                         ByRef Tsum() As Integer, _
                         ByRef K As Byte, _
                         ByRef LinNo As Short, _
                         ByRef L As Byte)

        ' These values survive between calls: the last seen values of fields 0, 4 and 5, the row
        ' counter L1, and the counter L2 used for numbering J slots.
        Static OldTam As Byte
        Static OldCompcod As String
        Static OldYpocod As String
        Static L1 As Short
        Static L2 As Byte

        ' Runs only for the first printed row: it resets the counters and group values, opens the
        ' print form and sets the group titles once, and RowFnd then stops it from running again.
        If Not RowFnd Then
            L1 = 0
            L2 = 0
            OldCompcod = ""
            ' The values 255 and the empty strings make the group test below fire on the first
            ' row.
            OldTam = 255
            OldYpocod = ""
            Prt.MdiParent = Main
            Prt.Show()
            Prt.InitTitles("LbCompDt  ErgDt     KinDt     YpoDt     TamDt", _
                            "Εταιρεία  Εργ/μενος Κιν.Μισθ. Υποκ/μα   Ταμείο")
        End If
        RowFnd = True

        ' A break happens when field 4 or field 0 changes. A change in field 5 only counts while
        ' SumYpo is unchecked, so checking it merges rows whose field-5 values differ.
        If (OldTam <> RstRslt.Fields.Item(4).Value) Or _
          ((OldYpocod <> RstRslt.Fields.Item(5).Value) And SumYpo.CheckState = System.Windows.Forms.CheckState.Unchecked) Or _
           OldCompcod = "" Or OldCompcod <> RstRslt.Fields.Item(0).Value Then
            ' Totals are emitted before the new header and before the stored group values are
            ' overwritten.
            PrtSums_PrtTANPY(RstRslt, Prt, Tnum, Tcod, Tpers, Sums, Snum, Tsum, K, LinNo, Prtkin, L)
            PrtComp_PrtTANPY(RstRslt, Prtkin, Prt, LinNo, L)
            OldCompcod = RstRslt.Fields.Item(0).Value
            OldYpocod = RstRslt.Fields.Item(5).Value
            OldTam = RstRslt.Fields.Item(4).Value
        Else
            ChgPage_PrtTANPY(Prt, LinNo, RstRslt, Prtkin, L)
        End If

        ' A zero Tnum(J) means slot J has no number yet, so it takes the next L2 value once and
        ' keeps it. For example, if J=3 comes first it gets 1, then J=0 gets 2, and later J=3 rows
        ' still show 1.
        If Tnum(J) = 0 Then
            L2 = L2 + 1
            Tnum(J) = L2
        End If
        L1 = L1 + 1
        ' The row number is right-aligned in four characters, so L1=7 gives "   7 ".
        Lin = Space(4 - Len(CStr(L1))) & CStr(L1) & " "

        ' TamPos picks a slice from each field: TamPos=2 takes characters 21–30 of field 8 and
        ' 11–15 of field 10. The pair is then padded to 16 characters.
        Lin = Lin & Mid(RstRslt.Fields.Item(8).Value, TamPos * 10 + 1, 10) & _
                    Mid(RstRslt.Fields.Item(10).Value, TamPos * 5 + 1, 5) & _
                    Space(16 - Len(Mid(RstRslt.Fields.Item(8).Value, TamPos * 10 + 1, 10) & _
                                  Mid(RstRslt.Fields.Item(10).Value, TamPos * 5 + 1, 5)))

        ' Each text column is cut to its width with Mid and padded one character wider, which
        ' leaves a separating space.
        Lin = Lin & Mid(RstRslt.Fields.Item(6).Value, 1, 16) & Space(17 - Len(Mid(RstRslt.Fields.Item(6).Value, 1, 16)))
        Lin = Lin & Mid(RstRslt.Fields.Item(7).Value, 1, 5) & Space(6 - Len(Mid(RstRslt.Fields.Item(7).Value, 1, 5)))
        Lin = Lin & Mid(RstRslt.Fields.Item(9).Value, 1, 6) & Space(7 - Len(Mid(RstRslt.Fields.Item(9).Value, 1, 6)))
        ' This column is counted from the end of the field list, so it depends on how many fields
        ' the recordset returns.
        Lin = Lin & Mid(RstRslt.Fields.Item(RstRslt.Fields.Count - 11).Value, 1, 12) & Space(13 - Len(Mid(RstRslt.Fields.Item(RstRslt.Fields.Count - 11).Value, 1, 12)))

        Dim kdays, kaxia3, kepidoma As Integer

        ' Each of the six KdtAsth values is divided by 10 and rounded, then added into kdays; a
        ' value of 30 adds 3. kaxia3 is the raw sum multiplied by 100.
        kdays = RoundNum(Prtkin.KdtAsth(0) / 10, 0) + _
                RoundNum(Prtkin.KdtAsth(1) / 10, 0) + _
                RoundNum(Prtkin.KdtAsth(2) / 10, 0) + _
                RoundNum(Prtkin.KdtAsth(3) / 10, 0) + _
                RoundNum(Prtkin.KdtAsth(4) / 10, 0) + _
                RoundNum(Prtkin.KdtAsth(5) / 10, 0)
        kaxia3 = (Prtkin.KdtAsth(0) + Prtkin.KdtAsth(1) + Prtkin.KdtAsth(2) + _
             Prtkin.KdtAsth(3) + Prtkin.KdtAsth(4) + Prtkin.KdtAsth(5)) * 100
        kepidoma = Prtkin.Khmeres + kaxia3
        ' Days are printed only when Kapod is 0 or 6. PopSelected 1 gives Kdays minus kdays, 2
        ' gives Kdays, and 3 gives kdays alone. Every other Kapod prints "0" and adds nothing to
        ' Sums(0).
        If Prtkin.Kapod = 0 Or Prtkin.Kapod = 6 Then
            Select Case PopSelected
                Case 1
                    Wstr = Format(Prtkin.Kdays - kdays, "##0")
                    Sums(0) = Sums(0) + Prtkin.Kdays - kdays
                Case 2
                    Wstr = Format(Prtkin.Kdays, "##0")
                    Sums(0) = Sums(0) + Prtkin.Kdays
                Case 3
                    Wstr = Format(kdays, "##0")
                    Sums(0) = Sums(0) + kdays
            End Select
        Else
            Wstr = "0"
        End If
        ' A value too wide for its column is shown as asterisks filling the column instead of
        ' widening the line; the result is then right-aligned.
        If Len(Wstr) > 6 Then
            Wstr = StrDup(6, "*")
        End If
        Wstr = Space(6 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "
        ' When both flags are 1, IypalOrom chooses how Iklash is scaled: 0 divides by 100, 1
        ' multiplies by 0.25, and 2 divides by IergHours and multiplies by 10. With Iklash=4000
        ' and IypalOrom=1 this gives "1,000.00". Otherwise the larger of IergApod and
        ' Ksepidomata(0) is shown, in hundredths.
        If Prtkin.IeisfTekm = 1 And Prtkin.IamoibTekm = 1 Then
            Select Case Prtkin.IypalOrom
                Case 0
                    Wstr = Format(Prtkin.Iklash / 100, "###,##0.00")
                Case 1
                    Wstr = Format(Prtkin.Iklash * 0.25, "###,##0.00")
                Case 2
                    Wstr = Format((Prtkin.Iklash / Prtkin.IergHours) * 10, "###,##0.00")
            End Select
            Snum = CSng(Wstr) * 100
        Else
            If Prtkin.IergApod > Prtkin.Ksepidomata(0) Then
                Wstr = Format(Prtkin.IergApod / 100, "###,##0.00")
            Else
                Wstr = Format(Prtkin.Ksepidomata(0) / 100, "###,##0.00")
            End If
        End If
        ' When IypalOrom is 2, Korom is non-zero and Kapod is 3 or 6, Korom replaces the rate
        ' worked out above.
        If (Prtkin.IypalOrom = 2 And Prtkin.Korom <> 0) And _
           (Prtkin.Kapod = 3 Or Prtkin.Kapod = 6) Then
            Wstr = Format(Prtkin.Korom / 100, "###,##0.00")
        End If
        If Len(Wstr) > 10 Then
            Wstr = StrDup(10, "*")
        End If
        Wstr = Space(10 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "
        ' For PopSelected 1 and 2 the total is the four base amounts plus all 30 Ksposo(K,0), plus
        ' Ksposo(K,1) for PopSelected 2. It also adds the first 12 Kaxia and those of the first
        ' five KepidAxia whose KepAsf flag is 1. K is passed ByRef, so these loops leave the
        ' caller's K at 30.
        If Prtkin.IeisfTekm = 0 Then
            Select Case PopSelected
                Case 1, 2
                    Snum = Prtkin.Kprim + Prtkin.Kanadrom + Prtkin.KprosDoro + Prtkin.Kisol
                    For K = 0 To 29
                        Snum = Snum + Prtkin.Ksposo(K, 0)
                        If PopSelected = 2 Then
                            Snum = Snum + Prtkin.Ksposo(K, 1)
                        End If
                        If K <= 11 Then
                            Snum = Snum + Prtkin.Kaxia(K)
                        End If
                        If K <= 4 Then
                            If Prtkin.KepAsf(K) = 1 Then
                                Snum = Snum + Prtkin.KepidAxia(K)
                            End If
                        End If
                    Next K
                Case 3
                    Snum = 0
                    For K = 0 To 29
                        Snum = Snum + Prtkin.Ksposo(K, 1)
                    Next K
            End Select
            Sums(1) = Sums(1) + Snum
            Wstr = Format(Snum / 100, "###,##0.00")
        Else
            Wstr = "0"
        End If
        If Len(Wstr) > 10 Then
            Wstr = StrDup(10, "*")
        End If
        Wstr = Space(10 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "
        ' When IeisfTekm is 0 this column adds to the Snum left by the previous column, so the two
        ' must stay in this order. Otherwise the amount comes from Iklash: with Iklash=5000 and
        ' Kdays=2500 the result is "125,000.00", which is read back into Snum as 12500000
        ' hundredths.
        If Prtkin.IeisfTekm = 0 Then
            Select Case PopSelected
                Case 1
                    Snum = Snum + Prtkin.Kmisthos
                Case 2
                    Snum = Snum + Prtkin.Kmisthos + Prtkin.Kaxia3 + Prtkin.Kepidoma
                Case 3
                    Snum = Snum + Prtkin.Kaxia3 + Prtkin.Kepidoma
            End Select
        Else
            Select Case Prtkin.IypalOrom
                Case 0, 1
                    If (Prtkin.Kdays <> 0) And (Prtkin.Kapod = 0 Or _
                                         Prtkin.Kapod > 3) Then
                        Wstr = Format(Prtkin.Iklash * (Prtkin.Kdays / 100), "###,##0.00")
                    Else
                        Wstr = Format(Prtkin.Iklash * (Prtkin.Khmeres / 100000), "###,##0.00")
                    End If
                Case 2
                    Wstr = Format(Prtkin.Iklash * ((Prtkin.Khour / 100 + Prtkin.KhrAsth(0) + Prtkin.KhrAsth(1) + _
                                  Prtkin.KhrAsth(2) + Prtkin.KhrAsth(3) + Prtkin.KhrAsth(4) + Prtkin.KhrAsth(5)) / 6667), "###,##0.00")
            End Select
            Snum = CSng(Wstr) * 100
        End If
        Sums(2) = Sums(2) + Snum
        Wstr = Format(Snum / 100, "###,##0.00")
        If Len(Wstr) > 10 Then
            Wstr = StrDup(10, "*")
        End If
        Wstr = Space(10 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "
        ' PopSelected chooses column 0, column 1 or both of KergazAx, read at row I; the next
        ' column does the same with KergodAx.
        Select Case PopSelected
            Case 1
                Snum = Prtkin.KergazAx(I, 0)
            Case 2
                Snum = Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)
            Case 3
                Snum = Prtkin.KergazAx(I, 1)
        End Select
        Sums(3) = Sums(3) + Snum
        Wstr = Format(Snum / 100, "##,##0.00")
        If Len(Wstr) > 9 Then
            Wstr = StrDup(9, "*")
        End If
        Wstr = Space(9 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "
        Select Case PopSelected
            Case 1
                Snum = Prtkin.KergodAx(I, 0)
            Case 2
                Snum = Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)
            Case 3
                Snum = Prtkin.KergodAx(I, 1)
        End Select
        Sums(4) = Sums(4) + Snum
        Wstr = Format(Snum / 100, "##,##0.00")
        If Len(Wstr) > 9 Then
            Wstr = StrDup(9, "*")
        End If
        Wstr = Space(9 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "
        ' The combined contribution is added to both Tsum(J) and Sums(5), and the same value is
        ' then printed again and added to Sums(6).
        Select Case PopSelected
            Case 1
                Snum = Prtkin.KergazAx(I, 0) + Prtkin.KergodAx(I, 0)
            Case 2
                Snum = Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1) + Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)
            Case 3
                Snum = Prtkin.KergazAx(I, 1) + Prtkin.KergodAx(I, 1)
        End Select
        Tsum(J) = Tsum(J) + Snum
        Sums(5) = Sums(5) + Snum
        Wstr = Format(Snum / 100, "##,##0.00")
        If Len(Wstr) > 9 Then
            Wstr = StrDup(9, "*")
        End If
        Wstr = Space(9 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "
        Sums(6) = Sums(6) + Snum
        Wstr = Format(Snum / 100, "##,##0.00")
        If Len(Wstr) > 9 Then
            Wstr = StrDup(9, "*")
        End If
        Wstr = Space(9 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "
        ' The slot number fills three characters, the line is padded to 148, and "0    " is
        ' appended.
        Lin = Lin & CStr(Tnum(J)) & Space(3 - Len(CStr(Tnum(J))))
        Lin = Lin & Space(148 - Len(Lin))
        ' The second argument is a key made of 47-character blocks built from fields 0 and 1, then
        ' fields 2, 3 and 4, where a field-3 value of 9 or less gets a leading zero, so 7 becomes
        ' "07". Field 5 is added only when SumYpo is unchecked, which matches the group test.
        Prt.PutLine(Lin & "0    ", _
                    RstRslt.Fields.Item(0).Value & Space(47 - Len(RstRslt.Fields.Item(0).Value)) & _
                    RstRslt.Fields.Item(0).Value & Space(10 - Len(RstRslt.Fields.Item(0).Value)) & _
                    RstRslt.Fields.Item(1).Value & Space(10 - Len(RstRslt.Fields.Item(1).Value)) & _
                    Space(47 - Len(RstRslt.Fields.Item(0).Value & Space(10 - Len(RstRslt.Fields.Item(0).Value)) & _
                    RstRslt.Fields.Item(1).Value & Space(10 - Len(RstRslt.Fields.Item(1).Value)))) & _
                    RstRslt.Fields.Item(0).Value & Space(10 - Len(RstRslt.Fields.Item(0).Value)) & _
                    RstRslt.Fields.Item(1).Value & Space(10 - Len(RstRslt.Fields.Item(1).Value)) & _
                    CStr(RstRslt.Fields.Item(2).Value) & _
                    IIf(RstRslt.Fields.Item(3).Value <= 9, "0", "") & _
                            CStr(RstRslt.Fields.Item(3).Value) & _
                            CStr(RstRslt.Fields.Item(4).Value) & _
                    Space(47 - Len(RstRslt.Fields.Item(0).Value & Space(10 - Len(RstRslt.Fields.Item(0).Value)) & _
                    RstRslt.Fields.Item(1).Value & Space(10 - Len(RstRslt.Fields.Item(1).Value)) & _
                            CStr(RstRslt.Fields.Item(2).Value) & _
                            IIf(RstRslt.Fields.Item(3).Value <= 9, "0", "") & _
                            CStr(RstRslt.Fields.Item(3).Value) & _
                            CStr(RstRslt.Fields.Item(4).Value))) & _
                    IIf(SumYpo.CheckState = CheckState.Unchecked, _
                        RstRslt.Fields.Item(0).Value & Space(10 - Len(RstRslt.Fields.Item(0).Value)) & _
                        RstRslt.Fields.Item(5).Value & Space(10 - Len(RstRslt.Fields.Item(5).Value)), _
                        ""))
        ' LinNo is shared by reference with the paging and group routines, so it must count every
        ' line printed here.
        LinNo = LinNo + 1
    End Sub
End Class
