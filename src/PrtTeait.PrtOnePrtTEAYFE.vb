' Prints a 132-column fixed-width listing. Each recordset row gives one line for each bucket index
' from 0 to 24 whose two amounts sum to non-zero, and rows are grouped under a header, with a
' totals block closing each group. PrtOne_PrtTEAYFE runs once per row. It compares the row's
' company, kind and sub-branch fields with the previous values, which the caller holds in ByRef
' variables. On a change it prints the pending totals through PrtSums_PrtTEAYFE, then a new header
' through PrtComp_PrtTEAYFE. The bucket arrays, running totals, row counter and line counter all
' belong to the caller and are shared across calls by reference.
Partial Public Class PrtTeait
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' CatKin receives Prtkin and the Days, Apods and Eisf arrays, and the loop below reads those
    ''' arrays. At the end the arrays are added into the running totals and then zeroed, so the next
    ''' row starts from zero.
    ''' </summary>
    Private Sub PrtOne_PrtTEAYFE(ByRef Prt As LbPrint, ByRef RowFnd As Boolean, ByRef Aa As Short, ByRef LinNo As Short,
                                 ByRef Oapod As Byte, ByRef RstRslt As ADODB.Recordset, ByRef Prtkin As Lbprog.Kinrec,
                                 ByRef Ocomp As String, ByRef Oypo As String, ByRef Seisf() As Integer,
                                 ByRef Eisf(,) As Integer, ByRef Apods() As Integer, ByRef Days() As Short,
                                 ByRef Sdays As Integer, ByRef Sapods As Integer)

        ' RowFnd is false only until the first row, so the print window is opened and titled once
        ' per run; it is set true for every later call.
        If (RowFnd = False) Then
            Prt.MdiParent = Main
            Prt.Show()
            Prt.InitTitles("LbCompDt  ErgDt     KinDt     YpoDt", "Εταιρεία  Εργ/μενος Κιν.Μισθ. Υποκ/μα")

        End If
        RowFnd = True
        ' A new group starts when field 4 changes, when field 5 changes while SumYpo is unchecked
        ' (checked, sub-branches share one group), or when field 0 changes; an empty Ocomp forces
        ' this on the first row. VB Or/And do not short-circuit, so every field is read each time.
        If (Oapod <> RstRslt.Fields(4).Value Or (Oypo <> RstRslt.Fields(5).Value And SumYpo.CheckState = CheckState.Unchecked)) _
            Or (Ocomp = "" Or Ocomp <> RstRslt.Fields(0).Value) Then
            ' The previous group's totals print before the new header and before the stored keys
            ' move on; a zero sum, as on the first row, prints no totals block. PrtSums resets the
            ' line counter to 0, and PrtComp then adds the header's lines.
            If Seisf(0) + Seisf(1) Then PrtSums_PrtTEAYFE(Aa, LinNo, Prt, Sdays, Sapods, Seisf, RstRslt)
            PrtComp_PrtTEAYFE(Prt, RstRslt, LinNo)
            Ocomp = RstRslt.Fields(0).Value
            Oypo = RstRslt.Fields(5).Value
            Oapod = RstRslt.Fields(4).Value
        Else
            ' Same group: no header is printed and ChgPage_PrtTEAYFE is called with the current
            ' line counter instead.
            ChgPage_PrtTEAYFE(LinNo, Prt, RstRslt)
        End If
        CatKin(Prtkin, Days, Apods, Eisf)
        Dim Grml As String
        Dim Num As String
        Dim Idx As Byte
        Idx = 0
        ' Idx covers the 25 rows of Days, Apods and Eisf. The test converts the sum of both
        ' amounts to Boolean, so an index prints only when that sum is non-zero; amounts such as
        ' 500 and -500 cancel and the line is skipped.
        Do While Idx <= 24
            If Eisf(Idx, 0) + Eisf(Idx, 1) Then

                ' The row counter is right-aligned in three characters plus a space, so 7 becomes
                ' "  7 ". Above 999 the padding count goes negative and New String throws.
                Aa += 1 : Grml = New String(" "c, 3 - Len(CStr(Aa))) & Aa & " "
                Grml = Grml & Mid(RstRslt.Fields(9).Value, (I * 10) + 1, 10) _
                            & Mid(RstRslt.Fields(10).Value, (I * 5) + 1, 5) _
                            & New String(" "c, 16 - Len(Mid(RstRslt.Fields(9).Value, (I * 10) + 1, 10) _
                            & Mid(RstRslt.Fields(10).Value, (I * 5) + 1, 5)
                                         ))
                ' Each text field is cut to a fixed length and padded one wider so columns stay
                ' aligned: field 6 to 18 characters in 19, and fields 7 and 8 to 6 characters in
                ' 7.
                Grml = Grml & Mid(RstRslt.Fields(6).Value, 1, 18) _
                            & New String(" "c, 19 - Len(Mid(RstRslt.Fields(6).Value, 1, 18)))
                Grml = Grml & Mid(RstRslt.Fields(7).Value, 1, 6) _
                            & New String(" "c, 7 - Len(Mid(RstRslt.Fields(7).Value, 1, 6)))
                Grml = Grml & Mid(RstRslt.Fields(8).Value, 1, 6) _
                            & New String(" "c, 7 - Len(Mid(RstRslt.Fields(8).Value, 1, 6)))
                If Prtkin.IorioAsf = 0 Then
                    Grml = Grml & "1   "
                Else
                    Grml = Grml & "0   "
                End If

                ' Each bucket index maps to a two-character code, and index 1 picks between two
                ' codes by whether Apods(1) is non-zero. Indexes 15, 22 and 23 match no case and
                ' append nothing, so their lines lack these two columns.
                Select Case Idx
                    Case 0
                        Grml = Grml & "01"
                    Case 1
                        If Apods(Idx) <> 0 Then
                            Grml = Grml & "02"
                        Else : Grml = Grml & "19"
                        End If
                    Case 2
                        Grml = Grml & "03"
                    Case 3
                        Grml = Grml & "04"
                    Case 4
                        Grml = Grml & "05"
                    Case 5
                        Grml = Grml & "07"
                    Case 6
                        Grml = Grml & "08"
                    Case 7
                        Grml = Grml & "09"
                    Case 8
                        Grml = Grml & "10"
                    Case 9
                        Grml = Grml & "11"
                    Case 10
                        Grml = Grml & "15"
                    Case 11, 12, 13
                        Grml = Grml & "18"
                    Case 14
                        Grml = Grml & "50"
                    Case 16
                        Grml = Grml & "63"
                    Case 17
                        Grml = Grml & "64"
                    Case 18
                        Grml = Grml & "65"
                    Case 19
                        Grml = Grml & "67"
                    Case 20
                        Grml = Grml & "61"
                    Case 21
                        Grml = Grml & "62"
                    Case 24
                        Grml = Grml & "50"
                End Select

                Grml = Grml & "    "
                ' When Kapod is 8, two month/year pairs are written with the month zero-padded, so
                ' month 3 becomes "03/". Each pair with a four-digit year takes 8 characters,
                ' filling the same 16 columns the blank branch pads.
                If Prtkin.Kapod = 8 Then
                    Grml = Grml & _
                   IIf(Prtkin.KanMon(0) <= 9, "0" & CStr(Prtkin.KanMon(0)), CStr(Prtkin.KanMon(0))) & "/" & CStr(Prtkin.KanEt(0)) & " " & _
                   IIf(Prtkin.KanMon(1) <= 9, "0" & CStr(Prtkin.KanMon(1)), CStr(Prtkin.KanMon(1))) & "/" & CStr(Prtkin.KanEt(1)) & " "
                Else
                    Grml = Grml & New String(" "c, 16)
                End If
                ' Code "01" needs both Ifull and Iplhres equal to 1; any other combination gives
                ' "02".
                If Prtkin.Ifull = 1 And Prtkin.Iplhres = 1 Then
                    Grml = Grml & "01  "
                Else
                    Grml = Grml & "02  "
                End If
                ' ΤΥΠΟΣ ΚΛΑΔΟΥ
                If Prtkin.Kbarea(I) = 0 Then
                    Grml = Grml & "A  "
                Else
                    Grml = Grml & "B  "
                End If
                ' Numbers are right-aligned to fixed widths: days in 4, Apods in 9, each Eisf
                ' amount in 8 and their sum in 9. Amounts are in hundredths, so Apods 123456
                ' prints as "  1234.56", with the current culture's decimal separator. A value
                ' wider than its field is kept whole and shifts later columns, unlike the
                ' asterisks used in the totals.
                Num = Format(Days(Idx), "###0")
                If Len(Num) < 4 Then Num = New String(" "c, 4 - Len(Num)) & Num
                Grml = Grml & Num & " "

                Num = Format(Apods(Idx) / 100, "#####0.00")
                If Len(Num) < 9 Then Num = New String(" "c, 9 - Len(Num)) & Num
                Grml = Grml & Num & " "

                Num = Format(Eisf(Idx, 0) / 100, "####0.00")
                If Len(Num) < 8 Then Num = New String(" "c, 8 - Len(Num)) & Num
                Grml = Grml & Num & " "
                Num = Format(Eisf(Idx, 1) / 100, "####0.00")
                If Len(Num) < 8 Then Num = New String(" "c, 8 - Len(Num)) & Num
                Grml = Grml & Num & " "
                Num = Format((Eisf(Idx, 0) + Eisf(Idx, 1)) / 100, "#####0.00")
                If Len(Num) < 9 Then Num = New String(" "c, 9 - Len(Num)) & Num
                Grml = Grml & Num
                Grml = Grml & New String(" "c, 132)
                ' The second argument is a run of 47-column blocks, each extending the previous
                ' key. The first is field 0. The next is fields 0 and 1 in 10 columns each. The
                ' third adds fields 2, 3 (zero-padded to two digits) and 4. Only while SumYpo is
                ' unchecked, a last block holds fields 0 and 5. Fields 0, 1 and 5 must fit in 10
                ' characters or New String gets a negative count and throws.
                Prt.PutLine(Grml & "0    ", RstRslt.Fields(0).Value _
                    & New String(" "c, 47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value _
                    & New String(" "c, 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value _
                    & New String(" "c, 10 - Len(RstRslt.Fields(1).Value)) & New String(" "c, 47 - Len(
                        RstRslt.Fields(0).Value _
                        & New String(" "c, 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value _
                        & New String(" "c, 10 - Len(RstRslt.Fields(1).Value)))) _
                        & RstRslt.Fields(0).Value & New String(" "c, 10 - Len(RstRslt.Fields(0).Value)) _
                        & RstRslt.Fields(1).Value _
                        & New String(" "c, 10 - Len(RstRslt.Fields(1).Value)) & CStr(RstRslt.Fields(2).Value) _
                    & IIf(RstRslt.Fields(3).Value <= 9, "0", "") & CStr(RstRslt.Fields(3).Value) & CStr(RstRslt.Fields(4).Value) _
                    & New String(" "c, 47 - Len(
                        RstRslt.Fields(0).Value & New String(" "c, 10 - Len(RstRslt.Fields(0).Value)) _
                        & RstRslt.Fields(1).Value _
                        & New String(" "c, 10 - Len(RstRslt.Fields(1).Value)) & CStr(RstRslt.Fields(2).Value) _
                    & IIf(RstRslt.Fields(3).Value <= 9, "0", "") & CStr(RstRslt.Fields(3).Value) & CStr(RstRslt.Fields(4).Value))) _
                     & IIf(SumYpo.CheckState = CheckState.Unchecked, RstRslt.Fields(0).Value _
                    & New String(" "c, 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(5).Value _
                    & New String(" "c, 10 - Len(RstRslt.Fields(5).Value)), ""))

                ' The counter is tested for equality with 46, the same value PrtSums_PrtTEAYFE
                ' forces before its page change, so it must rise one line at a time from below 46.
                LinNo += 1
                If LinNo = 46 Then
                    ChgPage_PrtTEAYFE(LinNo, Prt, RstRslt)
                End If


            End If
            Idx += 1
        Loop

        ' Totals are accumulated before the arrays are cleared; swapping these loops would add
        ' zeros. Indexes skipped for printing still add their days, Apods and each Eisf amount to
        ' the totals.
        For Idx = 0 To 24
            Sdays += Days(Idx)
            Sapods += Apods(Idx)
            Seisf(0) += Eisf(Idx, 0)
            Seisf(1) += Eisf(Idx, 1)
        Next Idx
        ' Days, Apods and Eisf are passed by reference and reused for the next row, so they are
        ' cleared here.
        For Idx = 0 To 24
            Days(Idx) = 0
            Apods(Idx) = 0
            Eisf(Idx, 0) = 0
            Eisf(Idx, 1) = 0
        Next Idx
    End Sub

    ''' <summary>
    ''' Employer data is read at fixed offsets back from the last field (Count-1 to Count-12), so
    ''' the query's trailing column order must match these offsets.
    ''' </summary>
    Private Sub PrtComp_PrtTEAYFE(ByRef Prt As LbPrint, ByRef RstRslt As ADODB.Recordset, ByRef LinNo As Short)
        Prt.PutLine("TAMEIO ΕΠΑΓΓΕΛΜΑΤΙΚΉΣ ΑΣΦΑΛΙΣΗΣ ΥΠΑΛΛΗΛΩΝ" & New String(" "c, 97) & "0    ", "")
        Prt.PutLine("         ΦΑΡΜΑΚΕΥΤΙΚΏΝ ΕΡΓΑΣΙΏΝ     " & New String(" "c, 102) & "0    ", "")
        Prt.PutLine("           Τ.Ε.Α.Y.Φ.Ε - ΝΠΙΔ       " & New String(" "c, 20) & "ΚΑΤΑΣΤΑΣΗ ΑΣΦΑΛΙΣΤΡΩΝ" & New String(" "c, 61) & "0    ", "")
        ' The period runs from day 1 to the day GetMaxMonthDay returns for the month in Mon and
        ' the year in Etos. Val turns non-numeric text into 0.
        Dim str As String = "ΤΜΗΜΑ ΑΣΦΑΛΙΣΗΣ ΕΣΟΔΩΝ                        ΜΙΣΘΟΛΟΓΙΚΗ ΠΕΡΙΟΔΟΣ : ΑΠΟ 1/" & Val(Mon.Text) & "/" & Val(Etos.Text) & " ΕΩΣ " & CStr(GetMaxMonthDay(CShort(Val(Etos.Text)), CShort(Val(Mon.Text)))) & "/" & Val(Mon.Text) & "/" & Val(Etos.Text)
        str = str & New String(" ", 132 - Len(str))
        Prt.PutLine(str & "0    ", "")
        Prt.PutLine("ΧΑΛΚΟΚΟΝΔΥΛΗ 56 - 10432 ΑΘΗΝΑ  " & New String(" "c, 111) & "0    ", "")
        Prt.PutLine("ΤΗΛ. 2105289545-2105289569" & New String(" "c, 111) & "0    ", "")
        Prt.PutLine(New String(" "c, 132) & "0    ", "")
        str = New String(" "c, 37) & "ΑΜ ΕΡΓΟΔΟΤΗ "
        Dim I As Byte
        ' The last field holds up to ten 24-character entries. The first 4 characters of each are
        ' compared with EidTam.Text, and on a match the next 10 are appended; entry 2 compares
        ' characters 49–52 and takes 53–62. With no match, the label prints with no number.
        For I = 0 To 9 'εργοδοτες
            If EidTam.Text = Mid(RstRslt.Fields(RstRslt.Fields.Count - 1).Value, (I * 24) + 1, 4) Then
                str = str & Mid(RstRslt.Fields(RstRslt.Fields.Count - 1).Value, (I * 24) + 5, 10)
                Exit For
            End If
        Next
        Prt.PutLine(str & New String(" "c, 132 - Len(str)) & "0    ", "")
        ' Name and type are cut to 30 and 34 characters so the padding never goes negative: 19 +
        ' 18 + 30 = 67 fits before column 76, and 76 + 18 + 34 = 128 fits in 132.
        str = New String(" "c, 19) & "ΕΠΩΝΥΜΙΑ ΕΡΓΟΔΟΤΗ " & Mid(RstRslt.Fields(RstRslt.Fields.Count - 7).Value, 1, 30)
        str = str & New String(" "c, 76 - Len(str))
        str = str & "ΤΥΠΟΣ ΕΠΙΧΕΙΡΗΣΗΣ " & Mid(RstRslt.Fields(RstRslt.Fields.Count - 2).Value, 1, 34)
        str = str & New String(" "c, 132 - Len(str))
        Prt.PutLine(str & "0    ", "")
        ' When SumYpo is checked, the address and phone come from the branch columns
        ' instead of the employer columns.
        str = New String(" "c, 22) & "Δ/ΝΣΗ ΕΡΓΑΣΙΩΝ " & IIf(SumYpo.CheckState = CheckState.Checked, RstRslt.Fields(RstRslt.Fields.Count - 6).Value, RstRslt.Fields(RstRslt.Fields.Count - 11).Value) & " " & IIf(SumYpo.CheckState = CheckState.Checked, RstRslt.Fields(RstRslt.Fields.Count - 5).Value, RstRslt.Fields(RstRslt.Fields.Count - 10).Value) & " " & IIf(SumYpo.CheckState = CheckState.Checked, RstRslt.Fields(RstRslt.Fields.Count - 4).Value, RstRslt.Fields(RstRslt.Fields.Count - 9).Value)
        ' The address parts are not cut, so they must leave str shorter than 90 characters or New
        ' String gets a negative count.
        str = str & New String(" "c, 90 - Len(str)) & "ΤΗΛ:" & IIf(SumYpo.CheckState = CheckState.Checked, RstRslt.Fields(RstRslt.Fields.Count - 3).Value, RstRslt.Fields(RstRslt.Fields.Count - 8).Value)
        str = str & New String(" "c, 132 - Len(str))
        Prt.PutLine(str & "0    ", "")
        str = New String(" "c, 33) & "ΑΦΜ " & RstRslt.Fields(RstRslt.Fields.Count - 12).Value
        str = str & New String(" "c, 90 - Len(str)) & "FAX: "
        str = str & New String(" "c, 132 - Len(str))
        Prt.PutLine(str & "0^   ", "")
        str = "    Α.Μ.                                                 ΤΥΠΟΣ   ΧΡΟΝ.ΔΙΑΣΤ.   ΣΧ  Α/ ΗΜ/            ΚΛΑΔΟΣ ΣΥΝΤΑΞΗΣ   ΣΥΝΟΛΟ   ΠΑΡ/ΣΕΙΣ "
        Prt.PutLine(str & "0    ", "")
        str = "A/A ΑΣΦΑΛ.          ΕΠΩΝΥΜΟ            ΟΝΟΜΑ  ΠΑΤΕΡΑ Π/Ν ΑΠΟΔ.   ΑΝΑΔΡΟΜΙΚΩΝ   ΕΡΓ Β  ΣΘΙΑ  ΑΠΟΔΟΧΕΣ ΕΙΣ.ΑΣΦ. ΕΙΣ.ΕΡΓ. ΚΡΑΤΗΣΕΩΝ         "
        Prt.PutLine(str & "0^   ", "")
        ' The header counts as 18 lines toward the 46-line limit tested in PrtOne_PrtTEAYFE.
        LinNo += 18
    End Sub

    'Εκτυπωση Συνολικων
    Private Sub PrtSums_PrtTEAYFE(ByRef Aa As Short, ByRef LinNo As Short, ByRef Prt As LbPrint, ByRef Sdays As Integer, ByRef Sapods As Integer,
                                  ByRef Seisf() As Integer, ByRef RstRslt As ADODB.Recordset)
        If LinNo >= 44 Then
            LinNo = 46
            ChgPage_PrtTEAYFE(LinNo, Prt, RstRslt)
        End If
        Prt.PutLine(New String(" "c, 132) & "0^   ", "")
        Dim str As String = New String(" "c, 86)
        Dim s As String
        s = Format(Sdays, "###0")
        ' Totals use the detail widths, but an overlong value becomes asterisks of the field
        ' width, so 12345 days prints as "****" and the block stays aligned.
        If Len(s) > 4 Then s = New String("*"c, 4)
        s = New String(" "c, 4 - Len(s)) & s
        str = str & s & " "
        s = Format(Sapods / 100, "#####0.00")
        If Len(s) > 9 Then s = New String("*"c, 9)
        s = New String(" "c, 9 - Len(s)) & s
        str = str & s & " "
        s = Format(Seisf(0) / 100, "####0.00")
        If Len(s) > 8 Then s = New String("*"c, 8)
        s = New String(" "c, 8 - Len(s)) & s
        str = str & s & " "
        s = Format(Seisf(1) / 100, "####0.00")
        If Len(s) > 8 Then s = New String("*"c, 8)
        s = New String(" "c, 8 - Len(s)) & s
        str = str & s & " "
        s = Format((Seisf(0) + Seisf(1)) / 100, "####0.00")
        If Len(s) > 9 Then s = New String("*"c, 9)
        s = New String(" "c, 9 - Len(s)) & s
        str = str & s
        str = str & New String(" "c, 132 - Len(str))
        Prt.PutLine(str & "0^   ", "")
        str = "ΑΡΙΘΜΟΣ ΛΟΓΑΡΙΑΣΜΟΥ ΕΘΝΙΚΗΣ ΤΡΑΠΕΖΑΣ:GR80 0110 0400 0000 0405 4500 550" & New String(" "c, 67)
        Prt.PutLine(str & "0#   ", "")
        ' Counters and totals reset here, so the next group numbers its rows from 1 and its totals
        ' start at zero before PrtOne_PrtTEAYFE prints the next header.
        LinNo = 0
        Aa = 0
        Sdays = 0
        Sapods = 0
        Seisf(0) = 0
        Seisf(1) = 0

    End Sub


End Class
