' Prints the earnings and contributions block for one result record as fixed 80-column lines, then
' clears the caller's accumulators and moves the recordset to the next row. PrtOneSyn_PrtNewEDOEAP
' reads two column sets of up to 24 earnings kinds from the ByRef arrays Days, Apods and Eisf. It
' prints kinds 4 and up here, line by line, after a call to PrtComErg_PrtNewEDOEAP. Kinds 0 to 3
' are first split three ways into the Syn arrays, and each nonzero share is handed to
' PrtSyn_PrtNewEDOEAP. Amounts are integers in hundredths, and each printed line is padded to
' column 80 and followed by a five-character marker.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class PrtTam
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' The Syn arrays are scratch buffers that this method overwrites before each
    ''' PrtSyn_PrtNewEDOEAP call. EaPosMon can be overwritten for kind 3, and because it is ByRef
    ''' the new value stays with the caller. Rates such as KposMon, KposDec, PosMon and PosDec are
    ''' read as parts of 10000.
    ''' </summary>
    Private Sub PrtOneSyn_PrtNewEDOEAP(ByRef Prt As Lbprint, ByRef RstRslt As adodb.Recordset, ByRef Prtkin As Lbprog.Kinrec, ByRef OneCnt As Byte, ByRef Eisf(,,) As Integer, ByRef Apods(,) As Integer, ByRef SynDays() As Byte, ByRef SynApod() As Integer, ByRef SynErgaz() As Integer, ByRef SynErgod() As Integer, ByRef SynEee() As Integer, ByRef SynMee() As Integer, ByRef SynPos() As Integer, ByRef PrimDats As String, ByRef AsthDats As String, ByRef EaPosMon As Integer, ByRef Days(,) As Short, ByRef Pos As Byte, ByRef GetDoro As Boolean, ByRef PosDec() As Long, ByRef PosMon() As Long)
        Dim e, o As Byte
        ' o picks one of the two column sets: the second index of Days and Apods, and the third
        ' index of Eisf.
        For o = 0 To 1 Step 1
            For e = 0 To 23 Step 1
                ' Kinds 0 to 3 go to the three-way split in the Else branch. All other kinds print
                ' directly.
                If e <> 0 And e <> 1 And e <> 2 And e <> 3 Then
                    ' A kind with neither earnings nor any employee or employer contribution in
                    ' this column set prints nothing.
                    If Apods(e, o) <> 0 Or Eisf(e, 0, o) + Eisf(e, 1, o) <> 0 Then
                        PrtComErg_PrtNewEDOEAP(RstRslt, Prt, Prtkin, OneCnt, Pos, GetDoro)
                        Lin = "ΤΥΠΟΣ ΑΠΟΔΟΧΩΝ:      "
                        ' Picks the code after the type label. Kinds 12 to 23 match no case, so
                        ' their label line ends with no code.
                        Select Case e
                            Case 0
                                Lin = Lin & "001"
                            Case 1
                                Lin = Lin & "004"
                            Case 2
                                Lin = Lin & "003"
                            Case 3
                                Lin = Lin & "005"
                            Case 4
                                Lin = Lin & "009"
                            Case 5
                                Lin = "ΑΠΟ ΗΜ/ΝΙΑ ΑΠΑΣΧ:    "
                                ' PrimDats holds two 8-character dates, at positions 1 and 9,
                                ' printed as the first 2, next 2 and last 4 characters joined by
                                ' slashes. For example, "0103202131032021" prints 01/03/2021 and
                                ' 31/03/2021. Mid returns an empty string past the end, so a short
                                ' or empty PrimDats prints the label with no date.
                                If Mid(PrimDats, 1, 8) <> "" Then Lin = Lin & Mid(PrimDats, 1, 2) & "/" & Mid(PrimDats, 3, 2) & "/" & Mid(PrimDats, 5, 4)
                                ' Padding to exactly 80 characters puts the marker in a fixed
                                ' column. The label plus a 15-wide field never gets near 80, so
                                ' Space never gets a negative count.
                                Lin = Lin & Space(80 - Len(Lin))
                                Prt.PutLine(Lin & "0    ", "")
                                Lin = "ΕΩΣ ΗΜ/ΝΙΑ ΑΠΑΣΧ:    "
                                If Mid(PrimDats, 9, 8) <> "" Then Lin = Lin & Mid(PrimDats, 9, 2) & "/" & Mid(PrimDats, 11, 2) & "/" & Mid(PrimDats, 13, 4)
                                Lin = Lin & Space(80 - Len(Lin))
                                Prt.PutLine(Lin & "0    ", "")
                                ' Kind 5 replaces Lin entirely, so the type line printed after the
                                ' date lines carries code 010.
                                Lin = "ΤΥΠΟΣ ΑΠΟΔΟΧΩΝ:      010"
                            Case 6
                                Lin = Lin & "006"
                            Case 7
                                Lin = Lin & "011"
                            Case 8
                                Lin = "ΑΠΟ ΗΜ/ΝΙΑ ΑΠΑΣΧ:    "
                                ' Kind 8 uses AsthDats, with the same two-date layout as PrimDats,
                                ' and ends with code 008.
                                If Mid(AsthDats, 1, 8) <> "" Then Lin = Lin & Mid(AsthDats, 1, 2) & "/" & Mid(AsthDats, 3, 2) & "/" & Mid(AsthDats, 5, 4)
                                Lin = Lin & Space(80 - Len(Lin))
                                Prt.PutLine(Lin & "0    ", "")
                                Lin = "ΕΩΣ ΗΜ/ΝΙΑ ΑΠΑΣΧ:    "
                                If Mid(AsthDats, 9, 8) <> "" Then Lin = Lin & Mid(AsthDats, 9, 2) & "/" & Mid(AsthDats, 11, 2) & "/" & Mid(AsthDats, 13, 4)
                                Lin = Lin & Space(80 - Len(Lin))
                                Prt.PutLine(Lin & "0    ", "")
                                Lin = "ΤΥΠΟΣ ΑΠΟΔΟΧΩΝ:      008"
                            Case 9
                                ' LoadEnergDates is called with the employee's codes, year and
                                ' month. Its Iapenerg and Ienerg values are then read as yyyymmdd
                                ' strings.
                                Call LoadEnergDates(Prtkin.Ccode, Prtkin.Ecode, Prtkin.Ketos, Prtkin.Kmonth, Prtkin.Iapenerg, Prtkin.Ienerg, True, Prtkin.Iepan)
                                ' Builds yyyymm from record field 2 (year) and field 3 (month,
                                ' zero-padded below 10). For example, 2021 and 3 give "202103". A
                                ' start date is printed only when it falls in that same month.
                                If Microsoft.VisualBasic.Left(Prtkin.Iapenerg, 6) = CStr(RstRslt.Fields(2).Value) & IIf(RstRslt.Fields(3).Value <= 9, "0" & CStr(RstRslt.Fields(3).Value), CStr(RstRslt.Fields(3).Value)) Then
                                    Lin = "ΑΠΟ ΗΜ/ΝΙΑ ΑΠΑΣΧ:    "
                                    ' Reorders yyyymmdd into dd/mm/yyyy. For example, "20210315"
                                    ' becomes 15/03/2021.
                                    Lin = Lin & Mid(Prtkin.Iapenerg, 7, 2) & "/" & Mid(Prtkin.Iapenerg, 5, 2) & "/" & Mid(Prtkin.Iapenerg, 1, 4)
                                    Lin = Lin & Space(80 - Len(Lin))
                                    Prt.PutLine(Lin & "0    ", "")
                                End If
                                If Microsoft.VisualBasic.Left(Prtkin.Ienerg, 6) = CStr(RstRslt.Fields(2).Value) & IIf(RstRslt.Fields(3).Value <= 9, "0" & CStr(RstRslt.Fields(3).Value), CStr(RstRslt.Fields(3).Value)) Then
                                    Lin = "ΕΩΣ ΗΜ/ΝΙΑ ΑΠΑΣΧ:    "
                                    Lin = Lin & Mid(Prtkin.Ienerg, 7, 2) & "/" & Mid(Prtkin.Ienerg, 5, 2) & "/" & Mid(Prtkin.Ienerg, 1, 4)
                                    Lin = Lin & Space(80 - Len(Lin))
                                    Prt.PutLine(Lin & "0    ", "")
                                End If
                                Lin = "ΤΥΠΟΣ ΑΠΟΔΟΧΩΝ:      018"
                            Case 10
                                ' A record year of 2020 gets code 019, and any other year gets
                                ' 123.
                                If RstRslt.Fields(2).Value = 2020 Then
                                    Lin = Lin & "019"
                                Else
                                    Lin = Lin & "123"
                                End If
                            Case 11
                                Lin = Lin & "116"
                        End Select
                        Lin = Lin & Space(80 - Len(Lin))
                        Prt.PutLine(Lin & "0    ", "")
                        Lin = "ΗΜΕΡΕΣ ΑΣΦΑΛΙΣΗΣ:    "
                        ' The days count is right-aligned in a 15-character field.
                        Wstr = CStr(Days(e, o))
                        Lin = Lin & Space(15 - Len(Wstr)) & Wstr
                        Lin = Lin & Space(80 - Len(Lin))
                        Prt.PutLine(Lin & "0    ", "")
                        Lin = "ΗΜΕΡΟΜΙΣΘΙΟ:         "
                        ' Gives the daily wage as earnings divided by days, in units. For example,
                        ' 150000 over 25 days gives 60.00. When days are zero, Wstr still holds
                        ' "0" from the days line, so 0 is printed.
                        If Days(e, o) <> 0 Then Wstr = Format(Apods(e, o) / Days(e, o) / 100, "###,###,##0.00")
                        Wstr = Space(15 - Len(Wstr)) & Wstr & " "
                        Lin = Lin & Wstr
                        Lin = Lin & Space(80 - Len(Lin))
                        Prt.PutLine(Lin & "0    ", "")
                        Lin = "ΑΠΟΔΟΧΕΣ:            "
                        Wstr = Format(Apods(e, o) / 100, "###,###,##0.00")
                        ' A formatted amount wider than 15 characters is replaced by 15 asterisks,
                        ' keeping the column layout intact.
                        If Len(Wstr) > 15 Then Wstr = New String("*", 15)
                        Wstr = Space(15 - Len(Wstr)) & Wstr & " "
                        Lin = Lin & Wstr
                        Lin = Lin & Space(80 - Len(Lin))
                        Prt.PutLine(Lin & "0    ", "")
                        Lin = "ΕΙΣΦΟΡΕΣ ΑΣΦΑΛΙΣΜ.:  "
                        Wstr = Format(Eisf(e, 0, o) / 100, "###,###,##0.00")
                        If Len(Wstr) > 15 Then Wstr = New String("*", 15)
                        Wstr = Space(15 - Len(Wstr)) & Wstr & " "
                        Lin = Lin & Wstr
                        Lin = Lin & Space(80 - Len(Lin))
                        Prt.PutLine(Lin & "0    ", "")
                        Lin = "ΕΙΣΦΟΡΕΣ ΕΡΓΟΔΟΤΗ:   "
                        Wstr = Format(Eisf(e, 1, o) / 100, "###,###,##0.00")
                        If Len(Wstr) > 15 Then Wstr = New String("*", 15)
                        Wstr = Space(15 - Len(Wstr)) & Wstr & " "
                        Lin = Lin & Wstr
                        Lin = Lin & Space(80 - Len(Lin))
                        Prt.PutLine(Lin & "0    ", "")
                        Lin = "ΣΥΝΟΛΙΚΕΣ ΕΙΣΦΟΡΕΣ:  "
                        ' The total is the employee share plus the employer share, both still in
                        ' hundredths before dividing by 100.
                        Wstr = Format((Eisf(e, 0, o) + Eisf(e, 1, o)) / 100, "###,###,##0.00")
                        If Len(Wstr) > 15 Then Wstr = New String("*", 15)
                        Wstr = Space(15 - Len(Wstr)) & Wstr & " "
                        Lin = Lin & Wstr
                        Lin = Lin & Space(80 - Len(Lin))
                        Prt.PutLine(Lin & "0    ", "")
                        Lin = "ΕΠΙΔΟΤ.ΑΣΦΑΛ.(ΠΟΣΟ): "
                        ' The three subsidy lines always print the fixed text 0,00, whatever the
                        ' record holds.
                        Wstr = "0,00"
                        Wstr = Space(15 - Len(Wstr)) & Wstr & " "
                        Lin = Lin & Wstr
                        Lin = Lin & Space(80 - Len(Lin))
                        Prt.PutLine(Lin & "0    ", "")
                        Lin = "ΕΠΙΔΟΤΗΣΗ ΕΡΓΟΔ.(%): "
                        Wstr = "0,00"
                        Wstr = Space(15 - Len(Wstr)) & Wstr & " "
                        Lin = Lin & Wstr
                        Lin = Lin & Space(80 - Len(Lin))
                        Prt.PutLine(Lin & "0    ", "")
                        Lin = "ΕΠΙΔΟΤ.ΕΡΓΟΔ.(ΠΟΣΟ): "
                        Wstr = "0,00"
                        Wstr = Space(15 - Len(Wstr)) & Wstr & " "
                        Lin = Lin & Wstr
                        Lin = Lin & Space(80 - Len(Lin))
                        Prt.PutLine(Lin & "0    ", "")
                        Lin = "ΚΑΤΑΒΛ.ΕΙΣΦΟΡΕΣ:     "
                        ' The paid contributions line repeats the same employee-plus-employer sum
                        ' as the total line.
                        Wstr = Format((Eisf(e, 0, o) + Eisf(e, 1, o)) / 100, "###,###,##0.00")
                        If Len(Wstr) > 15 Then Wstr = New String("*", 15)
                        Wstr = Space(15 - Len(Wstr)) & Wstr & " "
                        Lin = Lin & Wstr
                        Lin = Lin & Space(80 - Len(Lin))
                        ' The marker gains a # when OneCnt is odd (1, 3, 5 and so on). Even counts
                        ' get the plain marker.
                        If OneCnt = 1 Or (OneCnt - 1) Mod 2 = 0 Then Prt.PutLine(Lin & "0#   ", "") Else Prt.PutLine(Lin & "0    ", "")
                    End If
                Else 'If e=0 ή 1 ή 2 ή 3
                    ' For kind 0, earnings and both contribution parts are split into three shares
                    ' using Prtkin.KposMon and Prtkin.KposDec. Share 0 keeps (10000 -
                    ' KposMon)/10000 of the total. Share 1 keeps (10000 - KposDec)/10000 of what
                    ' is left. Share 2 takes the remainder, so the three always add back to the
                    ' total.
                    If e = 0 And Apods(0, o) <> 0 Then
                        'Χωρισμός σε 3 ασφαλισμένους
                        SynDays(0) = RoundNum((Days(e, o)) * ((10000 - Prtkin.KposMon) / 10000), 0)
                        ' Days are split only into shares 0 and 1, so this code never sets
                        ' SynDays(2).
                        SynDays(1) = Days(e, o) - SynDays(0)
                        ' Example: with earnings of 100000 and KposMon 2000, share 0 is
                        ' RoundNum(80000) = 80000. With KposDec 5000, share 1 is RoundNum(20000 ×
                        ' 0.5) = 10000. Share 2 is 100000 - 80000 - 10000 = 10000.
                        SynApod(0) = RoundNum(Apods(e, o) * ((10000 - Prtkin.KposMon) / 10000), 0)
                        SynApod(1) = RoundNum((Apods(e, o) - SynApod(0)) * ((10000 - Prtkin.KposDec) / 10000), 0)
                        SynApod(2) = Apods(e, o) - SynApod(0) - SynApod(1)
                        SynErgaz(0) = RoundNum(Eisf(e, 0, o) * ((10000 - Prtkin.KposMon) / 10000), 0)
                        SynErgaz(1) = RoundNum((Eisf(e, 0, o) - SynErgaz(0)) * ((10000 - Prtkin.KposDec) / 10000), 0)
                        SynErgaz(2) = Eisf(e, 0, o) - SynErgaz(0) - SynErgaz(1)
                        SynErgod(0) = RoundNum(Eisf(e, 1, o) * ((10000 - Prtkin.KposMon) / 10000), 0)
                        SynErgod(1) = RoundNum((Eisf(e, 1, o) - SynErgod(0)) * ((10000 - Prtkin.KposDec) / 10000), 0)
                        SynErgod(2) = Eisf(e, 1, o) - SynErgod(0) - SynErgod(1)
                        'Εδώ εκχωρεί τα Έμμεσα 40% αξαφάλιστου στον 3ο. (Μόνο για τον ΕΦΚΑ)
                        If Prtkin.Kmonth = 6 And Prtkin.Ketos = 2020 Then 'Το εξέλιξαν τον Ιούλιο
                            ' Only for month 6 of 2020, the third share gets SynPos 60, and SynMee
                            ' is 60% of its employer part alone. For example, 1000 gives 600.
                            ' Every other period gets 100 and the employee plus employer parts.
                            SynPos(2) = 60 : SynMee(2) = RoundNum(SynErgod(2) * 0.6, 0)
                        Else
                            SynPos(2) = 100 : SynMee(2) = SynErgaz(2) + SynErgod(2)
                        End If
                        For k As Integer = 0 To 2 Step 1 'Στον ΕΦΚΑ έχω πάντα 3 ασφαλισμένους
                            ' Shares with zero earnings are skipped. SynEee is passed on unchanged
                            ' from the caller.
                            If SynApod(k) <> 0 Then PrtSyn_PrtNewEDOEAP(RstRslt, Prt, Prtkin, OneCnt, e, k, SynDays, SynApod, SynErgaz, SynErgod, SynEee, SynMee, SynPos, Pos, GetDoro)
                        Next
                    End If
                    'ΔΥΠΑ
                    If e = 1 And Apods(1, o) <> 0 Then
                        'Χωρισμός σε 3 ασφαλισμένους
                        SynDays(0) = RoundNum((Days(e, o)) * ((10000 - PosMon(e)) / 10000), 0)
                        SynDays(1) = Days(e, o) - SynDays(0)
                        ' Kind 1 uses the same three-way split, but with the per-kind rates
                        ' PosMon(1) and PosDec(1) instead of Prtkin's.
                        SynApod(0) = RoundNum(Apods(e, o) * ((10000 - PosMon(e)) / 10000), 0)
                        SynApod(1) = RoundNum((Apods(e, o) - SynApod(0)) * ((10000 - PosDec(e)) / 10000), 0)
                        SynApod(2) = Apods(e, o) - SynApod(0) - SynApod(1)
                        SynErgaz(0) = RoundNum(Eisf(e, 0, o) * ((10000 - PosMon(e)) / 10000), 0)
                        SynErgaz(1) = RoundNum((Eisf(e, 0, o) - SynErgaz(0)) * ((10000 - PosDec(e)) / 10000), 0)
                        SynErgaz(2) = Eisf(e, 0, o) - SynErgaz(0) - SynErgaz(1)
                        SynErgod(0) = RoundNum(Eisf(e, 1, o) * ((10000 - PosMon(e)) / 10000), 0)
                        SynErgod(1) = RoundNum((Eisf(e, 1, o) - SynErgod(0)) * ((10000 - PosDec(e)) / 10000), 0)
                        SynErgod(2) = Eisf(e, 1, o) - SynErgod(0) - SynErgod(1)
                        ' Kinds 1 to 3 always set the third share to 100, with no special period.
                        SynPos(2) = 100 : SynMee(2) = SynErgaz(2) + SynErgod(2)
                        For k As Integer = 0 To 2 Step 1 'Στον ΕΦΚΑ έχω πάντα 3 ασφαλισμένους
                            If SynApod(k) <> 0 Then PrtSyn_PrtNewEDOEAP(RstRslt, Prt, Prtkin, OneCnt, e, k, SynDays, SynApod, SynErgaz, SynErgod, SynEee, SynMee, SynPos, Pos, GetDoro)
                        Next
                    End If
                    'Άγαμες Τέκνα
                    If e = 2 And Apods(2, o) <> 0 Then
                        'Χωρισμός σε 3 ασφαλισμένους
                        SynDays(0) = RoundNum((Days(e, o)) * ((10000 - PosMon(e)) / 10000), 0)
                        SynDays(1) = Days(e, o) - SynDays(0)
                        ' Kind 2 repeats the split with PosMon(2) and PosDec(2).
                        SynApod(0) = RoundNum(Apods(e, o) * ((10000 - PosMon(e)) / 10000), 0)
                        SynApod(1) = RoundNum((Apods(e, o) - SynApod(0)) * ((10000 - PosDec(e)) / 10000), 0)
                        SynApod(2) = Apods(e, o) - SynApod(0) - SynApod(1)
                        SynErgaz(0) = RoundNum(Eisf(e, 0, o) * ((10000 - PosMon(e)) / 10000), 0)
                        SynErgaz(1) = RoundNum((Eisf(e, 0, o) - SynErgaz(0)) * ((10000 - PosDec(e)) / 10000), 0)
                        SynErgaz(2) = Eisf(e, 0, o) - SynErgaz(0) - SynErgaz(1)
                        SynErgod(0) = RoundNum(Eisf(e, 1, o) * ((10000 - PosMon(e)) / 10000), 0)
                        SynErgod(1) = RoundNum((Eisf(e, 1, o) - SynErgod(0)) * ((10000 - PosDec(e)) / 10000), 0)
                        SynErgod(2) = Eisf(e, 1, o) - SynErgod(0) - SynErgod(1)
                        SynPos(2) = 100 : SynMee(2) = SynErgaz(2) + SynErgod(2)
                        For k As Integer = 0 To 2 Step 1 'Στον ΕΦΚΑ έχω πάντα 3 ασφαλισμένους
                            If SynApod(k) <> 0 Then PrtSyn_PrtNewEDOEAP(RstRslt, Prt, Prtkin, OneCnt, e, k, SynDays, SynApod, SynErgaz, SynErgod, SynEee, SynMee, SynPos, Pos, GetDoro)
                        Next
                    End If
                    'Μαθητές
                    If e = 3 And Apods(3, o) <> 0 Then
                        ' For kind 3, EaPosMon is the kept part of share 0 directly, not 10000
                        ' minus a rate. From year 2021 in Etos it becomes 10000 - PosMon(3). Val
                        ' of non-numeric text gives 0, so the incoming EaPosMon is then used
                        ' unchanged.
                        If Val(Etos.Text) >= 2021 Then EaPosMon = (10000 - PosMon(3)) 'Τον Φθινόπωρο του 2021 υπήρχαν 80+20%
                        'Χωρισμός σε 3 ασφαλισμένους
                        SynDays(0) = RoundNum((Days(e, o)) * (EaPosMon / 10000), 0)
                        SynDays(1) = Days(e, o) - SynDays(0)
                        ' Example: with EaPosMon 8000 and earnings of 50000, share 0 is 40000.
                        ' Share 1 then uses Prtkin.KposDec, not PosDec(3).
                        SynApod(0) = RoundNum(Apods(e, o) * (EaPosMon / 10000), 0)
                        SynApod(1) = RoundNum((Apods(e, o) - SynApod(0)) * ((10000 - Prtkin.KposDec) / 10000), 0)
                        SynApod(2) = Apods(e, o) - SynApod(0) - SynApod(1)
                        SynErgaz(0) = RoundNum(Eisf(e, 0, o) * (EaPosMon / 10000), 0)
                        SynErgaz(1) = RoundNum((Eisf(e, 0, o) - SynErgaz(0)) * ((10000 - Prtkin.KposDec) / 10000), 0)
                        SynErgaz(2) = Eisf(e, 0, o) - SynErgaz(0) - SynErgaz(1)
                        SynErgod(0) = RoundNum(Eisf(e, 1, o) * (EaPosMon / 10000), 0)
                        SynErgod(1) = RoundNum((Eisf(e, 1, o) - SynErgod(0)) * ((10000 - Prtkin.KposDec) / 10000), 0)
                        SynErgod(2) = Eisf(e, 1, o) - SynErgod(0) - SynErgod(1)
                        ' The third share's SynMee is employee plus employer parts, with SynPos
                        ' 100.
                        SynMee(2) = SynErgaz(2) + SynErgod(2)
                        SynPos(2) = 100
                        For k As Integer = 0 To 2 Step 1 'Στον ΕΦΚΑ έχω πάντα 3 ασφαλισμένους
                            If SynApod(k) <> 0 Then PrtSyn_PrtNewEDOEAP(RstRslt, Prt, Prtkin, OneCnt, e, k, SynDays, SynApod, SynErgaz, SynErgod, SynEee, SynMee, SynPos, Pos, GetDoro)
                        Next
                    End If
                End If
            Next
        Next
        ' Clears every Days, Apods and Eisf slot for indexes 0 to 23 in both column sets. These
        ' ByRef arrays belong to the caller and would otherwise still hold this record's figures
        ' on the next call.
        For I = 0 To 23 Step 1
            Days(I, 0) = 0 : Apods(I, 0) = 0
            Eisf(I, 0, 0) = 0 : Eisf(I, 1, 0) = 0
            Days(I, 1) = 0 : Apods(I, 1) = 0
            Eisf(I, 0, 1) = 0 : Eisf(I, 1, 1) = 0
        Next
        ' Advances the recordset by one row only after all printing is done. The printing above
        ' reads fields 2 and 3 of the current row.
        RstRslt.MoveNext()
    End Sub

End Class
