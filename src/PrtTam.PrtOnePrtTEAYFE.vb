' Prints a contributions report with one row per nonzero pay category of each employee, grouped
' under per-employer header blocks. For each record, PrtOne_PrtTEAYFE compares the current
' recordset row with static copies of fields 0, 4 and 5 to detect a group change. On a change it
' prints any pending totals through PrtSums_PrtTEAYFE, then a header through PrtComp_PrtTEAYFE. It
' then writes fixed-width detail lines and folds the caller's per-category arrays into the running
' totals Sdays, Sapods and Seisf. LinNo is shared by every routine to track the lines on the
' current page.
Imports ADODB
Partial Public Class PrtTam
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles one recordset row, using the 11 per-category slots of Days, Apods and Eisf. RowFnd
    ''' must start False so the first call opens the print form; the caller must keep passing the
    ''' same Seisf, Sdays, Sapods and LinNo, because they carry state between calls.
    ''' </summary>
    Private Sub PrtOne_PrtTEAYFE(ByRef Prtkin As Lbprog.Kinrec, ByRef K As Byte, ByRef Days() As Short, ByRef Apods() As Integer, ByRef Eisf(,,) As Integer, ByRef RowFnd As Boolean, ByRef Prt As Lbprint, ByRef RstRslt As Recordset, ByRef Seisf(,) As Integer, ByRef LinNo As Short, ByRef Sdays As Integer, ByRef Sapods As Integer, ByRef L As Byte)
        ' The Static values outlive each call and hold the last group key printed, so only the
        ' recordset row decides when a new header is due.
        Static Erg_Afm As String = "", Eponym As String = ""
        Static Asfal As Byte = 255
        Dim N As Short = 0

        If Not RowFnd Then
            Erg_Afm = ""
            Prt.MdiParent = Main : Prt.Show()
            Prt.InitTitles("LbCompDt  ErgDt     KinDt     YpoDt", "Εταιρεία  Εργ/μενος Κιν.Μισθ. Υποκ/μα")
        End If
        RowFnd = True
        ' A new header is due when field 4 changes, field 0 changes or no key is stored yet. A
        ' change in field 5 also counts, but only when SumYpo is unchecked, so checking SumYpo
        ' merges rows that differ only in field 5.
        If Asfal <> RstRslt.Fields(4).Value Or (Eponym <> RstRslt.Fields(5).Value And SumYpo.CheckState = CheckState.Unchecked) Or Erg_Afm = "" Or Erg_Afm <> RstRslt.Fields(0).Value Then
            ' The Integer sum is used as a Boolean, so totals print only when the three summed
            ' cells do not add to zero.
            If Seisf(0, 0) + Seisf(0, 1) + Seisf(1, 0) Then PrtSums_PrtTEAYFE(Prt, Seisf, Sdays, Sapods, LinNo, Prtkin, L, RstRslt)
            PrtComp_PrtTEAYFE(Prtkin, L, Prt, RstRslt, LinNo)
            Erg_Afm = RstRslt.Fields(0).Value
            Eponym = RstRslt.Fields(5).Value
            Asfal = RstRslt.Fields(4).Value
        Else : ChgPage_PrtTEAYFE(Prtkin, LinNo, L, Prt, RstRslt)
        End If
        ' Categories whose three printed contributions sum to zero produce no line. N therefore
        ' numbers only the printed lines and restarts at 1 on each call.
        For K = 0 To 10
            If Eisf(K, 0, 0) + Eisf(K, 0, 1) + Eisf(K, 1, 0) <> 0 Then
                N += 1
                ' Right-aligns N in three columns plus a space, so N=7 gives "  7 ".
                Lin = New String(" ", 3 - Len(CStr(N))) & N & " "
                ' Takes a 10-character slice of field 9 and a 5-character slice of field 10,
                ' chosen by TamPos, and pads the pair to 16 columns. With TamPos=2 these are
                ' characters 21–30 and 11–15.
                Lin = Lin & Mid(RstRslt.Fields(9).Value, TamPos * 10 + 1, 10) _
                & Mid(RstRslt.Fields(10).Value, TamPos * 5 + 1, 5) & New String(" ", 16 - Len(Mid(RstRslt.Fields(9).Value, TamPos * 10 + 1, 10) _
                & Mid(RstRslt.Fields(10).Value, TamPos * 5 + 1, 5)))
                ' Field 6 is cut to 18 characters and padded to 19, which always leaves one
                ' separating space; fields 7 and 8 below follow the same rule with 6 and 7.
                Lin = Lin & Mid(RstRslt.Fields(6).Value, 1, 18) & New String(" ", 19 - Len(Mid(RstRslt.Fields(6).Value, 1, 18)))
                Lin = Lin & Mid(RstRslt.Fields(7).Value, 1, 6) & New String(" ", 7 - Len(Mid(RstRslt.Fields(7).Value, 1, 6)))
                Lin = Lin & Mid(RstRslt.Fields(8).Value, 1, 6) & New String(" ", 7 - Len(Mid(RstRslt.Fields(8).Value, 1, 6)))
                If Prtkin.IorioAsf = 0 Then Lin = Lin & "1   " Else Lin = Lin & "0   "
                ' Maps category index K to a two-digit code. From K=5 on the code no longer equals
                ' K+1, and for K=1 the code depends on whether Apods(1) is nonzero.
                Select Case K
                    Case 0 : Lin = Lin & "01"
                    Case 1 : If Apods(K) Then Lin = Lin & "02" Else Lin = Lin & "19"
                    Case 2 : Lin = Lin & "03"
                    Case 3 : Lin = Lin & "04"
                    Case 4 : Lin = Lin & "05"
                    Case 5 : Lin = Lin & "07"
                    Case 6 : Lin = Lin & "08"
                    Case 7 : Lin = Lin & "09"
                    Case 8 : Lin = Lin & "10"
                    Case 9 : Lin = Lin & "11"
                    Case 10 : Lin = Lin & "15"
                End Select
                Lin = Lin & "    "
                ' Only when Kapod is 8 are two month/year pairs written, with months below 10
                ' zero-padded (3 becomes "03"). Otherwise 16 blanks hold the column.
                If Prtkin.Kapod = 8 Then
                    Lin = Lin & IIf(Prtkin.KanMon(0) <= 9, "0" & Prtkin.KanMon(0), Prtkin.KanMon(0)) & "/" & Prtkin.KanEt(0) & " " _
                    & IIf(Prtkin.KanMon(1) <= 9, "0" & Prtkin.KanMon(1), Prtkin.KanMon(1)) & "/" & Prtkin.KanEt(1) & " "
                Else : Lin = Lin & New String(" ", 16)
                End If
                If Prtkin.Ifull = 1 And Prtkin.Iplhres = 1 Then Lin = Lin & "01  " Else Lin = Lin & "02  "
                If Prtkin.Kbarea(I) = 0 Then Lin = Lin & "A  " Else Lin = Lin & "B  "
                ' Days are right-aligned in 4 columns. The amounts below are stored in hundredths,
                ' so Apods 123456 prints as "  1234.56" in 9 columns, and each contribution uses 8
                ' columns.
                Wstr = Format(Days(K), "###0") : If Len(Wstr) < 4 Then Wstr = New String(" ", 4 - Len(Wstr)) & Wstr
                Lin = Lin & Wstr & " "
                Wstr = Format(Apods(K) / 100, "#####0.00") : If Len(Wstr) < 9 Then Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
                Lin = Lin & Wstr & " "
                Wstr = Format(Eisf(K, 0, 0) / 100, "####0.00") : If Len(Wstr) < 8 Then Wstr = New String(" ", 8 - Len(Wstr)) & Wstr
                Lin = Lin & Wstr & " "
                Wstr = Format(Eisf(K, 0, 1) / 100, "####0.00") : If Len(Wstr) < 8 Then Wstr = New String(" ", 8 - Len(Wstr)) & Wstr
                Lin = Lin & Wstr & " "
                Wstr = Format(Eisf(K, 1, 0) / 100, "####0.00") : If Len(Wstr) < 8 Then Wstr = New String(" ", 8 - Len(Wstr)) & Wstr
                Lin = Lin & Wstr & " "
                Wstr = Format((Eisf(K, 0, 0) + Eisf(K, 0, 1) + Eisf(K, 1, 0)) / 100, "#####0.00") : If Len(Wstr) < 9 Then Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
                Lin = Lin & Wstr & New String(" ", 138)
                ' The second argument is built from 47-column segments: field 0 alone; then fields
                ' 0 and 1, each padded to 10; then those plus field 2, field 3 zero-padded to two
                ' digits, and field 4. When SumYpo is unchecked, fields 0 and 5 (each padded to
                ' 10) are appended.
                Prt.PutLine(Lin & "0    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)) _
                & New String(" ", 47 - Len(RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)))) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)) & RstRslt.Fields(2).Value & IIf(RstRslt.Fields(3).Value <= 9, "0", "") & RstRslt.Fields(3).Value & RstRslt.Fields(4).Value _
                & New String(" ", 47 - Len(RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)) & RstRslt.Fields(2).Value & IIf(RstRslt.Fields(3).Value <= 9, "0", "") & RstRslt.Fields(3).Value & RstRslt.Fields(4).Value)) _
                & IIf(SumYpo.CheckState = CheckState.Unchecked, RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(5).Value & New String(" ", 10 - Len(RstRslt.Fields(5).Value)), ""))
                ' ChgPage_PrtTEAYFE is called only when LinNo reaches exactly 46, so LinNo must
                ' not be advanced past 46 elsewhere without a call.
                LinNo += 1 : If LinNo = 46 Then ChgPage_PrtTEAYFE(Prtkin, LinNo, L, Prt, RstRslt)
            End If
        Next K
        ' Every category is added to the running totals and then zeroed, including those not
        ' printed. This leaves the caller's arrays empty for the next row and makes the totals
        ' include Eisf(K,1,1).
        For K = 0 To 10
            Sdays += Days(K) : Sapods += Apods(K) : Seisf(0, 0) += Eisf(K, 0, 0) : Seisf(0, 1) += Eisf(K, 0, 1) : Seisf(1, 0) += Eisf(K, 1, 0) : Seisf(1, 1) += Eisf(K, 1, 1)
            Days(K) = 0 : Apods(K) = 0 : Eisf(K, 0, 0) = 0 : Eisf(K, 0, 1) = 0 : Eisf(K, 1, 0) = 0 : Eisf(K, 1, 1) = 0
        Next K
    End Sub


    Private Sub PrtComp_PrtTEAYFE(ByRef Prtkin As Lbprog.Kinrec, ByRef L As Byte, ByRef Prt As Lbprint, ByRef RstRslt As Recordset, ByRef LinNo As Short)
        Prt.PutLine("ΕΛΛΗΝΙΚΗ ΔΗΜΟΚΡΑΤΙΑ" & New String(" ", 118) & "0    ", "")
        Prt.PutLine("ΥΠΟΥΡΓΕΙΟ ΑΠΑΣΧΟΛΗΣΗΣ ΚΑΙ" & New String(" ", 112) & "0    ", "")
        Prt.PutLine("ΚΟΙΝΩΝΙΚΗΣ ΠΡΟΣΤΑΣΙΑΣ" & New String(" ", 27) & "ΚΑΤΑΣΤΑΣΗ ΑΣΦΑΛΙΣΤΡΩΝ" & New String(" ", 68) & "0    ", "")
        Lin = "TΑΜΕΙΟ ΕΠΙΚΟΥΡΙΚΗΣ ΑΣΦΑΛΙΣΕΩΣ" & New String(" ", 19) & "ΤΥΠΟΣ ΔΗΛΩΣΗΣ :" & Lbprog.FixApod(Prtkin.Kapod)
        Lin = Lin & New String(" ", 138 - Len(Lin)) : Prt.PutLine(Lin & "0    ", "")
        ' The period runs from day 1 to the day GetMaxMonthDay returns for the month in Mon(0) and
        ' the year in Etos, both read through Val.
        Lin = "ΥΠΑΛΛΗΛΩΝ ΦΑΡΜΑΚΕΥΤΙΚΩΝ ΕΡΓΑΣΙΩΝ                ΜΙΣΘΟΛΟΓΙΚΗ ΠΕΡΙΟΔΟΣ : ΑΠΟ 1/" & Val(Mon(0).Text) & "/" & Val(Etos.Text) & " ΕΩΣ " & GetMaxMonthDay(Val(Etos.Text), Val(Mon(0).Text)) & "/" & Val(Mon(0).Text) & "/" & Val(Etos.Text) : Lin = Lin & New String(" ", 138 - Len(Lin)) : Prt.PutLine(Lin & "0    ", "")
        Prt.PutLine("ΤΜΗΜΑ ΕΣΟΔΩΝ          " & New String(" ", 115) & "0    ", "")
        Prt.PutLine("ΧΑΛΚΟΚΟΝΔΥΛΗ 56 10432 ΑΘΗΝΑ  " & New String(" ", 108) & "0    ", "")
        Prt.PutLine("ΤΗΛ. 2105289543-9 / FAX 2105289577" & New String(" ", 103) & "0    ", "")
        Prt.PutLine(New String(" ", 138) & "0    ", "")
        Lin = "ΑΜ ΕΡΓΟΔΟΤΗ "
        ' The last field holds ten 24-character entries. The first whose leading 4 characters
        ' equal EidTam.Text supplies the next 10 characters; for L=2 that compares characters
        ' 49–52 and takes 53–62. If nothing matches, only the label is printed.
        For L = 0 To 9
            If EidTam.Text = Mid(RstRslt.Fields(RstRslt.Fields.Count - 1).Value, L * 24 + 1, 4) Then Lin = Lin & Mid(RstRslt.Fields(RstRslt.Fields.Count - 1).Value, L * 24 + 5, 10) : Exit For
        Next L
        ' Pads to column 25 so the name starts at a fixed position. The name comes from field
        ' Count-7, cut to 30 characters.
        Lin = Lin & New String(" ", 25 - Len(Lin))
        Lin = Lin & "ΕΠΩΝΥΜΙΑ ΕΡΓΟΔΟΤΗ " & Mid(RstRslt.Fields(RstRslt.Fields.Count - 7).Value, 1, 30)
        Lin = Lin & New String(" ", 80 - Len(Lin))
        Lin = Lin & "ΤΥΠΟΣ ΕΠΙΧΕΙΡΗΣΗΣ " & Mid(RstRslt.Fields(RstRslt.Fields.Count - 2).Value, 1, 34)
        Lin = Lin & New String(" ", 138 - Len(Lin)) : Prt.PutLine(Lin & "0    ", "")
        ' With SumYpo checked, address and phone come from fields Count-6 to Count-3; otherwise
        ' they come from Count-11 to Count-8.
        Lin = "Δ/ΝΣΗ ΕΡΓΑΣΙΩΝ " & IIf(SumYpo.CheckState = CheckState.Checked, RstRslt.Fields(RstRslt.Fields.Count - 6).Value, RstRslt.Fields(RstRslt.Fields.Count - 11).Value) & " " & IIf(SumYpo.CheckState = CheckState.Checked, RstRslt.Fields(RstRslt.Fields.Count - 5).Value, RstRslt.Fields(RstRslt.Fields.Count - 10).Value) & " " & IIf(SumYpo.CheckState = CheckState.Checked, RstRslt.Fields(RstRslt.Fields.Count - 4).Value, RstRslt.Fields(RstRslt.Fields.Count - 9).Value)
        Lin = Lin & New String(" ", 80 - Len(Lin)) & "ΤΗΛΕΦΩΝΟ " & IIf(SumYpo.CheckState = CheckState.Checked, RstRslt.Fields(RstRslt.Fields.Count - 3).Value, RstRslt.Fields(RstRslt.Fields.Count - 8).Value)
        Lin = Lin & New String(" ", 138 - Len(Lin)) : Prt.PutLine(Lin & "0    ", "")
        Lin = "ΑΦΜ " & RstRslt.Fields(RstRslt.Fields.Count - 12).Value
        Lin = Lin & New String(" ", 80 - Len(Lin)) & "FAX/MAIL "
        Lin = Lin & New String(" ", 138 - Len(Lin)) : Prt.PutLine(Lin & "0^   ", "")
        Lin = "    Α.Μ.                                                 ΤΥΠΟΣ   ΧΡΟΝ.ΔΙΑΣΤ.   ΣΧ  Α/ ΗΜ/            ΚΛΑΔΟΣ ΣΥΝΤΑΞΗΣ    ΚΛΑΔΟΣ  ΣΥΝΟΛΟ   " : Prt.PutLine(Lin & "0    ", "")
        Lin = "A/A ΑΣΦΑΛ.          ΕΠΩΝΥΜΟ            ΟΝΟΜΑ  ΠΑΤΕΡΑ Π/Ν ΑΠΟΔ.   ΑΝΑΔΡΟΜΙΚΩΝ   ΕΡΓ Β  ΣΘΙΑ  ΑΠΟΔΟΧΕΣ ΕΙΣ.ΑΣΦ. ΕΙΣ.ΕΡΓ. ΠΡΟΝΟΙΑΣ ΚΡΑΤΗΣΕΩΝ" : Prt.PutLine(Lin & "0^   ", "")
        ' LinNo is advanced for the header so the 46-line check in PrtOne_PrtTEAYFE counts it.
        LinNo += 18
    End Sub

End Class
