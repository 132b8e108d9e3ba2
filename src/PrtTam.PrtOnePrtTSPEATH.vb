' Formats a payroll report, one fixed-width 110-character line per employee row of an ADODB
' recordset, and sends each line to an Lbprint window. PrtOne_PrtTSPEATH prints one row, splitting
' the KergodAx amount into two shares whose ratio depends on Ketos, and adds the row into Sums.
' PrtComp_PrtTSPEATH writes the header block whenever the company, the Kapod value or, with SumYpo
' unchecked, the field 5 value changes. ChgPage_PrtTSPEATH starts a new page once 43 lines are
' used, and PrtSums_PrtTSPEATH prints and clears the totals. Lin and Wstr are buffers shared by
' all four methods.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class PrtTam
	Inherits System.Windows.Forms.Form

	' Prints TSPEATH

    Private Sub PrtOne_PrtTSPEATH(ByRef RowFnd As Boolean, ByRef Prt As Lbprint, ByRef RstRslt As ADODB.Recordset, ByRef Prtkin As Lbprog.Kinrec, ByRef Oapod As Byte, ByRef Ocomp As String, ByRef Oypo As String, ByRef Aa As Short, ByRef Sums() As Integer, ByRef LinNo As Short)
        Dim Ergo As Integer
        Dim Foros(1) As Integer
        ' The window is shown and given its titles only for the first row; RowFnd then stays True
        ' for the caller.
        If Not RowFnd Then
            Prt.MdiParent = Main
            Prt.Show()
            Prt.InitTitles("LbCompDt  ErgDt     KinDt     YpoDt     TamDt", "Εταιρεία  Εργ/μενος Κιν.Μισθ. Υποκ/μα   Ταμείο")
        End If
        RowFnd = True
        ' An empty Ocomp marks the first row, so a header is always printed before the first
        ' detail line.
        If Oapod <> RstRslt.Fields(4).Value Or (Oypo <> RstRslt.Fields(5).Value And SumYpo.CheckState = System.Windows.Forms.CheckState.Unchecked) Or Ocomp = "" Or Ocomp <> RstRslt.Fields(0).Value Then
            Ocomp = RstRslt.Fields(0).Value
            Oypo = RstRslt.Fields(5).Value
            Oapod = RstRslt.Fields(4).Value
            PrtComp_PrtTSPEATH(LinNo, Prt, Prtkin, RstRslt)
        Else
            ' Without a group change, a header is repeated only when LinNo has reached 43.
            ChgPage_PrtTSPEATH(LinNo, Prt, Prtkin, RstRslt) 'if necessary
        End If
        ' Splits the KergodAx sum in the ratio 8.96:2 (or 7.5:2 before 2017); for example, 1096
        ' gives Foros(0)=896 and Foros(1)=200.
        If Prtkin.Ketos >= 2017 Then
            Foros(0) = RoundNum(((Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1))) * 8.96 / 10.96, 0)
            Foros(1) = RoundNum(((Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)) * 2) / 10.96, 0)
        Else
            Foros(0) = RoundNum(((Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1))) * 7.5 / 9.5, 0)
            Foros(1) = RoundNum(((Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)) * 2) / 9.5, 0)
        End If
        ' Ergo holds only the rounding remainder, so Foros(0)+Foros(1)+Ergo always equals the
        ' KergodAx sum.
        Ergo = Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1) - Foros(0) - Foros(1)
        Aa = Aa + 1
        ' Right-aligns the running row number in four characters, for example "  12 ".
        Lin = Space(4 - Len(CStr(Aa))) & CStr(Aa) & " "
        ' Days are shown and totalled only for Kapod 0 or 6; other rows leave the column blank.
        If Prtkin.Kapod = 0 Or Prtkin.Kapod = 6 Then
            Wstr = Format(Prtkin.Kdays, "##0")
            Sums(0) = Sums(0) + Prtkin.Kdays
        Else
            Wstr = ""
        End If
        ' A value wider than its column is printed as asterisks instead of pushing later columns
        ' out of place.
        If Len(Wstr) > 6 Then Wstr = New String("*", 6)
        Wstr = New String(" ", 6 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "
        ' Text fields are cut to a fixed width and padded with one extra space, so each column
        ' begins at the same position.
        Lin = Lin & Mid(RstRslt.Fields(6).Value, 1, 16) & Space(17 - Len(Mid(RstRslt.Fields(6).Value, 1, 16)))
        Lin = Lin & Mid(RstRslt.Fields(7).Value, 1, 5) & Space(6 - Len(Mid(RstRslt.Fields(7).Value, 1, 5)))
        Lin = Lin & Mid(RstRslt.Fields(8).Value, 1, 9) & Space(10 - Len(Mid(RstRslt.Fields(8).Value, 1, 9)))
        Lin = Lin & Mid(RstRslt.Fields(RstRslt.Fields.Count - 2).Value, 1, 12) & Space(13 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 2).Value, 1, 12)))
        ' The gross column is derived from the KergazAx sum; for example, 667 / 0.0667 gives
        ' 10000, which prints as 100.00.
        If Prtkin.Ketos >= 2017 Then
            Sums(1) = Sums(1) + RoundNum(((Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) / 0.0667), 0)
            Wstr = Format(RoundNum((Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) / 0.0667, 0) / 100, "###,##0.00")
        Else
            Sums(1) = Sums(1) + RoundNum(((Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) / 0.085), 0)
            Wstr = Format(RoundNum((Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) / 0.085, 0) / 100, "###,##0.00")
        End If
        If Len(Wstr) > 9 Then Wstr = New String("*", 9)
        Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "
        ' Amounts are kept as integer hundredths and divided by 100 only for display.
        Sums(2) = Sums(2) + Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)
        Wstr = Format(((Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) / 100), "###,##0.00")
        If Len(Wstr) > 9 Then Wstr = New String("*", 9)
        Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "
        ' Adding Ergo makes Sums(3)+Sums(4) match the total of the KergodAx sums, even though the
        ' row shows Foros(0) alone.
        Sums(3) = Sums(3) + Foros(0) + Ergo
        Wstr = Format(Foros(0) / 100, "###,##0.00")
        If Len(Wstr) > 9 Then Wstr = New String("*", 9)
        Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "
        Sums(4) = Sums(4) + Foros(1)
        Wstr = Format(Foros(1) / 100, "###,##0.00")
        If Len(Wstr) > 9 Then Wstr = New String("*", 9)
        Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "
        ' Pads the line to exactly 110 characters before the status suffix is appended.
        Lin = Lin & New String(" ", 110 - Len(Lin))
        ' The second argument joins longer and longer groupings of fields 0, 1, 2, 3 (zero-padded
        ' when 9 or less), 4 and, with SumYpo unchecked, 5, each padded out to 47 characters.
        Prt.PutLine((Lin & "0    "), CStr(RstRslt.Fields(0).Value & Space(47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & Space(10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & Space(10 - Len(RstRslt.Fields(1).Value)) & Space(47 - Len(RstRslt.Fields(0).Value & Space(10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & Space(10 - Len(RstRslt.Fields(1).Value)))) & RstRslt.Fields(0).Value & Space(10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & Space(10 - Len(RstRslt.Fields(1).Value)) & CStr(RstRslt.Fields(2).Value) & IIf(RstRslt.Fields(3).Value <= 9, "0", "") & CStr(RstRslt.Fields(3).Value) & CStr(RstRslt.Fields(4).Value) & Space(47 - Len(RstRslt.Fields(0).Value & Space(10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & Space(10 - Len(RstRslt.Fields(1).Value)) & CStr(RstRslt.Fields(2).Value) & IIf(RstRslt.Fields(3).Value <= 9, "0", "") & CStr(RstRslt.Fields(3).Value) & CStr(RstRslt.Fields(4).Value))) & IIf(SumYpo.CheckState = System.Windows.Forms.CheckState.Unchecked, RstRslt.Fields(0).Value & Space(10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(5).Value & Space(10 - Len(RstRslt.Fields(5).Value)), "")))
        LinNo = LinNo + 1
    End Sub

    ''' <summary>
    ''' The block prints exactly 12 lines, which matches the 12 added to LinNo at the end, so
    ''' ChgPage's threshold stays accurate.
    ''' </summary>
    Private Sub PrtComp_PrtTSPEATH(ByRef LinNo As Short, ByRef Prt As Lbprint, ByRef Prtkin As Lbprog.Kinrec, ByRef RstRslt As ADODB.Recordset)
        '   Prints the Company header
        Lin = "       ΕΛΛΗΝΙΚΗ ΔΗΜΟΚΡΑΤΙΑ" & New String(" ", 84)
        Prt.PutLine(Lin & "0    ", "")
        ' The last recordset field is printed as the employer name on this line.
        Lin = "   ΤΑΜΕΙΟ ΣΥΝΤΑΞΕΩΝ ΠΡΟΣΩΠΙΚΟΥ" & Space(20) & "ΕΡΓΟΔΟΤΗΣ " & RstRslt.Fields(RstRslt.Fields.Count - 1).Value
        Lin = Lin & New String(" ", 110 - Len(Lin))
        Prt.PutLine(Lin & "0    ", "")
        Lin = "ΕΦΗΜΕΡΙΔΩΝ ΑΘΗΩΝ ΚΑΙ ΘΕΣΣΑΛΟΝΙΚΗΣ" & New String(" ", 77)
        Prt.PutLine(Lin & "0    ", "")
        Lin = "Ταχ/κη Δ/νση:Καλλιρρόης 5 & Περραιβού 20" & New String(" ", 70)
        Prt.PutLine((Lin & "0    "), "")
        Lin = "           Τ.Κ. 11743 ΑΘΗΝΑ" & New String(" ", 83)
        Prt.PutLine((Lin & "0    "), "")
        Lin = "Τηλ.:210 9212727" & New String(" ", 94)
        Prt.PutLine((Lin & "0    "), "")
        Lin = "Fax: 210 9212524" & New String(" ", 94)
        Prt.PutLine((Lin & "0    "), "")
        Lin = "ΚΑΤΑΣΤΑΣΗ ΜΗΝOΣ " & Mon(0).Text & "/" & Etos.Text & "-" & Trim(Lbprog.FixApod(Prtkin.Kapod))
        ' Centres the title within 110 characters; the remaining space is added on the right.
        Lin = New String(" ", (110 - Len(Lin)) / 2) & Lin
        Lin = Lin & New String(" ", 110 - Len(Lin))
        Prt.PutLine((Lin & "0    "), "")
        Prt.PutLine((New String(" ", 110) & "0    "), "")
        Lin = "                                                              K   Ρ   Α   Τ   Η   Σ   Ε   Ι   Σ               "
        Prt.PutLine(Lin & "0    ", "")
        Lin = "                                                             Μικτές  Κλάδος  Σύνταξης    Ανεργίας             "
        Prt.PutLine(Lin & "0    ", "")
        ' The column headings show the same ratios that PrtOne uses for the year.
        If Prtkin.Ketos >= 2017 Then
            Lin = "A/A  Ημ/θια Επώνυμο          Ονομα Πατρώνυμο Ειδικότητα    Αποδοχές 6.67%Ασφ.8,96% Εργ.   2% Εργ. Παρατηρήσεις"
        Else
            Lin = "A/A  Ημ/θια Επώνυμο          Ονομα Πατρώνυμο Ειδικότητα    Αποδοχές 8.5% Ασφ. 7,5% Εργ.   2% Εργ. Παρατηρήσεις"
        End If
        Prt.PutLine(Lin & "0^   ", "")
        LinNo = LinNo + 12
    End Sub

    ''' <summary>
    ''' Prints the totals only when Sums(1) is non-zero. The counters are reset in every case, so
    ''' the next group starts from zero. Tsum and Tnum need at least 100 elements, and Sums needs at
    ''' least 5.
    ''' </summary>
    Private Sub PrtSums_PrtTSPEATH(ByRef Aa As Short, ByRef Sums() As Integer, ByRef LinNo As Short, ByRef Prt As Lbprint, ByRef TamNo As Byte, ByRef Tsum() As Integer, ByRef Tnum() As Byte, ByRef Prtkin As Lbprog.Kinrec, ByRef RstRslt As ADODB.Recordset)
        '     Prints at the end of "component" the totals of all "taxi on component
        Dim I As Byte
        If Sums(1) <> 0 Then
            ' Setting LinNo to 43 makes ChgPage start a new page with its header, so the totals
            ' never sit alone without a header.
            If LinNo >= 42 Then 'print an empty page
                LinNo = 43 'To print only header
                ChgPage_PrtTSPEATH(LinNo, Prt, Prtkin, RstRslt)
            End If
            Prt.PutLine(New String(" ", 110) & "0^   ", "")
            Lin = New String(" ", 5)
            Wstr = ""
            If Sums(0) <> 0 Then
                Wstr = Format(Sums(0), "##,##0")
                If Len(Wstr) > 6 Then Wstr = New String("*", 6)
            End If
            Wstr = New String(" ", 6 - Len(Wstr)) & Wstr
            Lin = Lin & Wstr
            Lin = Lin & New String(" ", 47)
            ' The total columns line up with the detail columns: 5 + 6 characters, then 47 spaces
            ' for the text columns.
            Wstr = Format(Sums(1) / 100, "##,##0.00")
            If Len(Wstr) > 9 Then Wstr = New String("*", 9)
            Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
            Lin = Lin & Wstr & " "
            Wstr = Format(Sums(2) / 100, "##,##0.00")
            If Len(Wstr) > 9 Then Wstr = New String("*", 9)
            Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
            Lin = Lin & Wstr & " "
            Wstr = Format(Sums(3) / 100, "##,##0.00")
            If Len(Wstr) > 9 Then Wstr = New String("*", 9)
            Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
            Lin = Lin & Wstr & " "
            Wstr = Format(Sums(4) / 100, "##,##0.00")
            If Len(Wstr) > 9 Then Wstr = New String("*", 9)
            Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
            Lin = Lin & Wstr & " "
            Lin = Lin & New String(" ", 110 - Len(Lin))
            Prt.PutLine(Lin & "0^   ", "")
            ' The signature line ends with the same "0#" suffix that ChgPage uses when it starts a
            ' new page, and LinNo restarts at 0.
            Prt.PutLine(New String(" ", 80) & "Ο ΔΙΑΧΕΙΡΙΣΤΗΣ" & New String(" ", 16) & "0#   ", "")
            LinNo = 0
        End If
        Aa = 0 'Reset A.A.
        TamNo = 0 'Reset TamNo
        For I = 0 To 99
            Tsum(I) = 0
            Tnum(I) = 0
            ' Only indexes 0 to 4 of Sums are cleared, while Tsum and Tnum are cleared up to index
            ' 99.
            If I <= 4 Then Sums(I) = 0
        Next I
    End Sub

    Private Sub ChgPage_PrtTSPEATH(ByRef LinNo As Short, ByRef Prt As Lbprint, ByRef Prtkin As Lbprog.Kinrec, ByRef RstRslt As ADODB.Recordset)
        ' Below 43 lines nothing happens. Otherwise a blank "0#" line is printed, the counter
        ' restarts, and the header is repeated.
        If LinNo >= 43 Then
            Prt.PutLine(New String(" ", 110) & "0#   ", "")
            LinNo = 0
            PrtComp_PrtTSPEATH(LinNo, Prt, Prtkin, RstRslt)
        End If
    End Sub
End Class
