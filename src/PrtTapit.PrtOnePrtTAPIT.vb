' Prints a fixed-width contribution listing into a Lbprint window from an ADODB recordset. Each
' call to PrtOne_PrtTAPIT handles one record and prints one line for every category in the chosen
' range whose contribution is nonzero. A new group starts when the company (field 0), field 4, or
' field 5 (when SumYpo is unchecked) changes. On such a change the previous group's totals go out
' through PrtSums, and the next detail line first prints a header through PrtComp. ChgPage starts
' a new page at 46 counted lines. Calls share state through the ByRef counters and the form fields
' Ocomp, Oypo and Oapod.
Partial Public Class PrtTapit
    Inherits Form

    '      Compy,Ypo

    Private Sub PrtOne_PrtTAPIT(ByRef Aa As Short, ByRef RowFnd As Boolean, ByRef Prt As Lbprint, ByRef RstRslt As ADODB.Recordset, ByRef Seisf As Integer, ByRef Prtkin As Lbprog.Kinrec, ByRef Eisf(,) As Integer, ByRef Apods() As Integer, ByRef LinNo As Short, ByRef Sdays As Integer, ByRef Sapods As Integer, ByRef Days() As Short, ByRef PrtCmp As Boolean)

        ' On the first record only, the print form becomes an MDI child of Main, is shown and gets
        ' its titles; RowFnd stays True afterwards.
        If Not RowFnd Then
            Prt.MdiParent = Main
            Prt.Show()
            Prt.InitTitles("LbCompDt  ErgDt     KinDt     YpoDt", "Εταιρεία  Εργ/μενος Κιν.Μισθ. Υποκ/μα")
        End If
        RowFnd = True
        ' And binds tighter than Or, so a change in field 5 opens a new group only while SumYpo is
        ' unchecked. A change in field 4 or field 0 always opens one, and so does the empty Ocomp
        ' on the first call.
        If (Oapod <> RstRslt(4).Value Or Oypo <> RstRslt(5).Value And SumYpo.CheckState = CheckState.Unchecked) Or (Ocomp = "" Or Ocomp <> RstRslt(0).Value) Then
            ' A nonzero Seisf means the previous group has contributions. PrtSums prints its
            ' totals and zeroes Seisf, Sdays, Sapods, Aa and LinNo, and PrtCmp is cleared so a
            ' header precedes the next detail line.
            If Seisf <> 0 Then PrtSums(Prt, RstRslt, LinNo, Sdays, Sapods, Seisf, Aa)
            PrtCmp = False
            Ocomp = RstRslt(0).Value
            Oypo = RstRslt(5).Value
            Oapod = RstRslt(4).Value
        Else
            ' Within the same group only a full page is handled here.
            ChgPage(Prt, RstRslt, LinNo)
        End If
        CatKin(Prtkin, Days, Apods, Eisf)
        Dim Wstr, Lin As String
        ' With Prog100 unchecked, K runs from 0 to 13; with it checked, K runs from 14 to 24.
        For K = 0 + IIf(Prog100.CheckState = CheckState.Unchecked, 0, 14) To 24 - IIf(Prog100.CheckState = CheckState.Unchecked, 11, 0)
            ' Only categories with a nonzero contribution print. The group header is written just
            ' before the first such line, so a group with none prints no header.
            If Eisf(K, 0) Then
                If Not PrtCmp Then PrtComp(Prt, RstRslt, LinNo)
                PrtCmp = True
                Aa += 1
                ' Aa is right-aligned in three characters, so Aa = 7 gives "  7 ".
                Wstr = Space(3 - Len(CStr(Aa))) & Aa & " "

                Wstr += Mid(RstRslt(9).Value, (I * 10) + 1, 10) + Mid(RstRslt(10).Value, (I * 5) + 1, 5) + Space(16 - Len(Mid(RstRslt(9).Value, (I * 10) + 1, 10) + Mid(RstRslt(10).Value, (I * 5) + 1, 5)))

                ' Text fields are cut to 18, 6 and 6 characters and padded to one column more, so
                ' the columns stay aligned.
                Wstr += Mid(RstRslt(6).Value, 1, 18) & Space(19 - Len(Mid(RstRslt(6).Value, 1, 18)))

                Wstr += Mid(RstRslt(7).Value, 1, 6) & Space(7 - Len(Mid(RstRslt(7).Value, 1, 6)))
                Wstr += Mid(RstRslt(8).Value, 1, 6) & Space(7 - Len(Mid(RstRslt(8).Value, 1, 6)))


                If Prtkin.IorioAsf = 0 Then Wstr &= "1   " Else Wstr &= "0   "

                ' K maps to a two-digit code, and K = 1 gives "02" when Apods(1) is nonzero, else
                ' "19". K = 15, 22 and 23 add no code, which makes their line two characters
                ' shorter.
                Select Case K
                    Case 0 : Wstr &= "01"
                    Case 1 : If Apods(K) Then Wstr &= "02" Else Wstr &= "19"
                    Case 2 : Wstr &= "03"
                    Case 3 : Wstr &= "04"
                    Case 4 : Wstr &= "05"
                    Case 5 : Wstr &= "07"
                    Case 6 : Wstr &= "08"
                    Case 7 : Wstr &= "09"
                    Case 8 : Wstr &= "10"
                    Case 9 : Wstr &= "11"
                    Case 10 : Wstr &= "15"
                    Case 11 To 13 'Επιδοματα
                        Wstr &= "18"
                    Case 14 : Wstr &= "50" 'Επίδομα
                    Case 16 : Wstr &= "63"
                    Case 17 : Wstr &= "64"
                    Case 18 : Wstr &= "65"
                    Case 19 : Wstr &= "67"
                    Case 20 : Wstr &= "61"
                    Case 21 : Wstr &= "62"
                    Case 24 : Wstr &= "50" 'Επίδομα
                End Select
                Wstr &= "    "
                ' When Kapod is 8, two month/year pairs are added with the month zero-padded, so
                ' KanMon 3 gives "03/" followed by KanEt. Otherwise 16 blanks keep the later
                ' columns in place.
                If Prtkin.Kapod = 8 Then
                    Wstr &= IIf((Prtkin.KanMon(0)) <= 9, "0" & Prtkin.KanMon(0), "" & Prtkin.KanMon(0)) & "/" & Prtkin.KanEt(0) & " " & IIf((Prtkin.KanMon(1)) <= 9, "0" & Prtkin.KanMon(1), "" & Prtkin.KanMon(1)) & "/" & Prtkin.KanEt(1) & " "
                Else
                    Wstr &= Space(16)
                End If
                If Prtkin.Ifull = 1 And Prtkin.Iplhres = 1 Then Wstr &= "01  " Else Wstr &= "02  "
                ' Days, Apods and Eisf hold hundredths: Apods 123456 prints as "  1234.56" in nine
                ' columns. A longer value is not cut here, unlike in PrtSums.
                Lin = Format(Days(K), "###0") : If Len(Lin) < 4 Then Lin = Space(4 - Len(Lin)) + Lin
                Wstr &= Lin & " "
                Lin = Format(Apods(K) / 100, "#####0.00") : If Len(Lin) < 9 Then Lin = Space(9 - Len(Lin)) + Lin
                Wstr &= Lin & " "
                Lin = Format(Eisf(K, 0) / 100, "####0.00") : If Len(Lin) < 8 Then Lin = Space(8 - Len(Lin)) + Lin
                Wstr &= Lin & " "
                Wstr &= Space(138)
                ' The second PutLine string is built from fields 0 to 5 in 47-column blocks, with
                ' field 3 zero-padded to two digits. The block with field 5 is added only while
                ' SumYpo is unchecked.
                Prt.PutLine(Wstr & "0    ", RstRslt(0).Value & Space(47 - Len(RstRslt(0).Value)) & RstRslt(0).Value & Space(10 - Len(RstRslt(0).Value)) & RstRslt(1).Value & Space(10 - Len(RstRslt(1).Value)) & Space(47 - Len(RstRslt(0).Value & Space(10 - Len(RstRslt(0).Value)) & RstRslt(1).Value & Space(10 - Len(RstRslt(1).Value)))) & RstRslt(0).Value & Space(10 - Len(RstRslt(0).Value)) & RstRslt(1).Value & Space(10 - Len(RstRslt(1).Value)) & CStr(RstRslt(2).Value) & IIf(RstRslt(3).Value <= 9, "0", "") & CStr(RstRslt(3).Value) & CStr(RstRslt(4).Value) & Space(47 - Len(RstRslt(0).Value & Space(10 - Len(RstRslt(0).Value)) & RstRslt(1).Value & Space(10 - Len(RstRslt(1).Value)) & CStr(RstRslt(2).Value) & IIf(RstRslt(3).Value <= 9, "0", "") & CStr(RstRslt(3).Value) & CStr(RstRslt(4).Value))) & IIf(SumYpo.CheckState = CheckState.Unchecked, RstRslt(0).Value & Space(10 - Len(RstRslt(0).Value)) & RstRslt(5).Value & Space(10 - Len(RstRslt(5).Value)), ""))
                LinNo += 1
                ' A page holds 46 counted lines; ChgPage closes the page and reprints the header.
                If LinNo = 46 Then ChgPage(Prt, RstRslt, LinNo)
            End If
        Next K
        ' Totals use the same K range as the printing loop, but they also add Days and Apods of
        ' categories whose contribution is zero and that printed no line.
        For K = 0 + IIf(Prog100.CheckState = CheckState.Unchecked, 0, 14) To 24 - IIf(Prog100.CheckState = CheckState.Unchecked, 11, 0)
            Sdays += Days(K)
            Sapods += Apods(K)
            Seisf += Eisf(K, 0)
        Next
        ' All 25 entries are cleared so the next record starts from zero.
        For K = 0 To 24
            Days(K) = 0
            Apods(K) = 0
            Eisf(K, 0) = 0
            Eisf(I, 1) = 0
        Next
    End Sub
    ''' <summary>
    ''' Writes the fixed header block and the column headings. Each line is padded to 138 columns
    ''' and followed by a five-character marker, then LinNo is advanced by 18.
    ''' </summary>
    Private Sub PrtComp(ByRef Prt As Lbprint, ByRef RstRslt As ADODB.Recordset, ByRef LinNo As Short)

        Prt.PutLine("TAMEIO ΑΛΛΗΛΟΒΟΗΘΕΙΑΣ ΥΠΑΛΛΗΛΩΝ" & Space(107) & "0    ", "")
        Prt.PutLine("    ΦΑΡΜΑΚΕΥΤΙΚΏΝ ΕΡΓΑΣΙΏΝ     " & Space(107) & "0    ", "")
        Prt.PutLine("       Τ.Α.Y.Φ.Ε - ΝΠΙΔ        " & Space(25) & "ΚΑΤΑΣΤΑΣΗ ΑΣΦΑΛΙΣΤΡΩΝ" & Space(61) & "0    ", "")
        ' The period runs from day 1 to the last day that GetMaxMonthDay returns for the Etos year
        ' and Mon month.
        Lin = "ΤΜΗΜΑ ΕΣΟΔΩΝ                                  ΜΙΣΘΟΛΟΓΙΚΗ ΠΕΡΙΟΔΟΣ : ΑΠΟ 1/" & Val(Mon.Text) & "/" & Val(Etos.Text) & " ΕΩΣ " & GetMaxMonthDay(Val(Etos.Text), Val(Mon.Text)) & "/" & Val(Mon.Text) & "/" & Val(Etos.Text)
        Lin &= Space(138 - Len(Lin))
        Prt.PutLine(Lin & "0    ", "")
        Prt.PutLine("ΧΑΛΚΟΚΟΝΔΥΛΗ 56 - 10432 ΑΘΗΝΑ  " & Space(111) & "0    ", "")
        Prt.PutLine("ΤΗΛ. 2105289545-2105289569" & Space(111) & "0    ", "")
        Prt.PutLine(Space(138) & "0    ", "")

        Lin = (Space(37) & "ΑΜ ΕΡΓΟΔΟΤΗ ")
        ' The last field holds up to ten 24-character entries: a 4-character id compared with
        ' EidTam.Text, then a 10-character number. Entry Ix = 2 has its id at character 49 and its
        ' number at 53; without a match no number is printed.
        For Ix As Byte = 0 To 9
            If EidTam.Text = Mid(RstRslt(RstRslt.Fields.Count - 1).Value, (Ix * 24) + 1, 4) Then
                Lin &= Mid(RstRslt(RstRslt.Fields.Count - 1).Value, (Ix * 24) + 5, 10) : Exit For
            End If
        Next
        Prt.PutLine(Lin & Space(138 - Len(Lin)) & "0    ", "")
        ' Employer fields are addressed from the end of the field list, so the query must keep
        ' these trailing columns in this order.
        Lin = (Space(19) & "ΕΠΩΝΥΜΙΑ ΕΡΓΟΔΟΤΗ " & Mid(RstRslt(RstRslt.Fields.Count - 7).Value, 1, 30))
        Lin &= Space(76 - Len(Lin))
        Lin &= "ΤΥΠΟΣ ΕΠΙΧΕΙΡΗΣΗΣ " & Mid(RstRslt(RstRslt.Fields.Count - 2).Value, 1, 34)
        Lin &= Space(138 - Len(Lin))

        Prt.PutLine(Lin & "0    ", "")
        ' With SumYpo checked, fields Count-6 to Count-3 are used, otherwise Count-11 to Count-8.
        Lin = (Space(22) & "Δ/ΝΣΗ ΕΡΓΑΣΙΩΝ ") & IIf(SumYpo.CheckState = CheckState.Checked, RstRslt(RstRslt.Fields.Count - 6).Value, RstRslt(RstRslt.Fields.Count - 11).Value)
        Lin &= " " & IIf(SumYpo.CheckState = CheckState.Checked, RstRslt(RstRslt.Fields.Count - 5).Value, RstRslt(RstRslt.Fields.Count - 10).Value)
        Lin &= " " & IIf(SumYpo.CheckState = CheckState.Checked, RstRslt(RstRslt.Fields.Count - 4).Value, RstRslt(RstRslt.Fields.Count - 9).Value)
        Lin &= Space(90 - Len(Lin)) & "ΤΗΛ:" & IIf(SumYpo.CheckState = CheckState.Checked, RstRslt(RstRslt.Fields.Count - 3).Value, RstRslt(RstRslt.Fields.Count - 8).Value)
        Lin &= Space(138 - Len(Lin))
        Prt.PutLine(Lin & "0    ", "")
        Lin = (Space(33) & "ΑΦΜ ") & RstRslt(RstRslt.Fields.Count - 12).Value
        Lin &= Space(90 - Len(Lin)) & "FAX: "
        Lin &= Space(138 - Len(Lin))
        Prt.PutLine(Lin & "0^   ", "")

        Lin = "    Α.Μ.                                                 ΤΥΠΟΣ   ΧΡΟΝ.ΔΙΑΣΤ.   ΣΧ  ΗΜ/             ΠΡΟΝΟΙΑ ΠΑΡΑΤΗΡΗΣΕΙΣ                  "
        Prt.PutLine(Lin & "0    ", "")
        Lin = "A/A ΑΣΦΑΛ.          ΕΠΩΝΥΜΟ            ΟΝΟΜΑ  ΠΑΤΕΡΑ Π/Ν ΑΠΟΔ.   ΑΝΑΔΡΟΜΙΚΩΝ   ΕΡΓ ΣΘΙΑ  ΑΠΟΔΟΧΕΣ ΕΙΣΦΟΡΕΣ                               "
        Prt.PutLine(Lin & "0^   ", "")
        LinNo += 18
    End Sub
    Private Sub PrtSums(ByRef Prt As Lbprint, ByRef RstRslt As ADODB.Recordset, ByRef LinNo As Short, ByRef Sdays As Integer, ByRef Sapods As Integer, ByRef Seisf As Integer, ByRef Aa As Short)
        ' The totals block adds three lines. From 44 on, LinNo is forced to 46 so ChgPage's test
        ' passes and the block starts on a new page.
        If LinNo >= 44 Then LinNo = 46 : ChgPage(Prt, RstRslt, LinNo)
        Prt.PutLine(Space(138) & "0^   ", "")

        Lin = Space(83)
        ' A value wider than its column becomes asterisks, so Sdays 12345 prints as "****".
        Wstr = Format(Sdays, "###0") : If Len(Wstr) > 4 Then Wstr = New String("*", 4)
        Wstr = Space(4 - Len(Wstr)) + Wstr
        Lin &= Wstr & " "
        Wstr = Format(Sapods / 100, "#####0.00") : If Len(Wstr) > 9 Then Wstr = New String("*", 9)
        Wstr = Space(9 - Len(Wstr)) + Wstr
        Lin &= Wstr & " "
        Wstr = Format(Seisf / 100, "####0.00") : If Len(Wstr) > 8 Then Wstr = New String("*", 8)
        Wstr = Space(8 - Len(Wstr)) + Wstr
        Lin &= Wstr & " "
        Lin &= Space(138 - Len(Lin))
        Prt.PutLine(Lin & "0^   ", "")

        Lin = "ΑΡΙΘΜΟΣ ΛΟΓΑΡΙΑΣΜΟΥ ΕΘΝΙΚΗΣ ΤΡΑΠΕΖΑΣ:GR28 0110 0400 0000 0405 4669 975" & Space(67)
        Prt.PutLine(Lin & "0#   ", "")
        ' Resetting here makes numbering, line count and totals restart for the next group.
        LinNo = 0 : Aa = 0 : Sdays = 0 : Sapods = 0 : Seisf = 0
    End Sub
    Private Sub ChgPage(ByRef Prt As Lbprint, ByRef RstRslt As ADODB.Recordset, ByRef LinNo As Short)
        ' Acts only at 46 or more. LinNo is zeroed before PrtComp, so the header's 18 count from
        ' the top of the new page.
        If LinNo >= 46 Then
            Prt.PutLine(Space(138) & "0#   ", "")

            LinNo = 0
            PrtComp(Prt, RstRslt, LinNo)
        End If
    End Sub

End Class
