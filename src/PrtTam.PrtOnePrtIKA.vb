' Formats and prints one detail line of the PrtIKA report for the employee record in Prtkin and
' the current RstRslt row. On its first call it shows the Prt form and sets its column titles, and
' it prints a PrtComp_PrtIKA heading once per group of PopSelected modes. Each column is built
' from recordset fields or Prtkin amounts, right-aligned to a fixed width, and added into the
' caller's Sums array. The finished line goes to Prt.PutLine with a multi-part key, and
' ChgPage_PrtIKA then gets the updated LinNo. OneFnd, RowFnd, Aa, LinNo and Sums are ByRef and
' keep their values across calls, so the caller owns their reset between runs.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class PrtTam
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sdasth and Sdays are outputs for the caller. Snum and K are only scratch space. Amounts in
    ''' Prtkin and Esums are held in hundredths and divided by 100 only for display.
    ''' </summary>
    Private Sub PrtOne_PrtIKA(ByRef RowFnd() As Boolean, ByRef RstRslt As ADODB.Recordset, ByRef Opaket As String, ByRef LinNo As Short, ByRef Sums() As Integer, ByRef Esums() As Integer, ByRef Stam As String, ByRef Prtkin As Lbprog.Kinrec, ByRef Sdasth As Integer, ByRef Sdays As Integer, ByRef OneFnd As Boolean, ByRef Prt As Lbprint, ByRef Snum As Integer, ByRef K As Byte, ByRef Month_Renamed As Byte, ByRef Oapod As Byte, ByRef L As Byte, ByRef Aa As Integer)
        ' The form is shown and titled only before the first printed row, because OneFnd is set to
        ' True right after.
        If Not OneFnd Then
            Prt.MdiParent = Main
            Prt.Show()
            Prt.InitTitles("LbCompDt  ErgDt     KinDt     YpoDt     TamDt", "Εταιρεία  Εργ/μενος Κιν.Μισθ. Υποκ/μα   Ταμείο")
        End If
        ' RowFnd(0) tracks the heading for modes other than 3 and RowFnd(1) tracks it for mode 3,
        ' so each heading is printed at most once until the caller clears the flags.
        If Not RowFnd(0) And PopSelected <> 3 Then
            PrtComp_PrtIKA(RstRslt, LinNo, Month_Renamed, Prt, Oapod, L)
            RowFnd(0) = True
        End If
        If Not RowFnd(1) And PopSelected = 3 Then
            PrtComp_PrtIKA(RstRslt, LinNo, Month_Renamed, Prt, Oapod, L)
            RowFnd(1) = True
        End If
        OneFnd = True
        Aa = Aa + 1
        ' The running number Aa is right-aligned in four places. For example, Aa = 7 gives "   7
        ' ".
        Lin = New String(CChar(" "), 4 - Len(CStr(Aa))) & CStr(Aa) & " "         '4 θέσεις παραγοντικό
        ' Fields 8 and 9 are read as packed slots of 10 and 5 characters picked by TamPos. For
        ' TamPos = 2 that is characters 21–30 and 11–15. Together they are padded to 16.
        Lin = Lin & (Mid((RstRslt.Fields(8).Value), (TamPos * 10) + 1, 10)) & (Mid((RstRslt.Fields(9).Value), (TamPos * 5) + 1, 5)) &
            New String(CChar(" "), 16 - Len(Mid((RstRslt.Fields(8).Value), (TamPos * 10) + 1, 10) & Mid((RstRslt.Fields(9).Value), (TamPos * 5) + 1, 5)))
        ' Field 6 is cut to 25 characters and padded to 26, which leaves one separating space.
        Lin = Lin & Mid((RstRslt.Fields(6).Value), 1, 25) & New String(CChar(" "), 26 - Len(Mid((RstRslt.Fields(6).Value), 1, 25)))
        '25
        Lin = Lin & (RstRslt.Fields(7).Value) &
            New String(CChar(" "), 16 - Len(RstRslt.Fields(7).Value))
        ' Codes(1) gives the slice of the field eleven from the end. The slice is 50 characters
        ' shorter when the serial number ends in the fixed value shown. The result is padded to
        ' 21.
        Lin = Lin & (Mid((RstRslt.Fields(RstRslt.Fields.Count - 11).Value), Codes(1).FldStart(0), Codes(1).FldLen(0) - IIf(VB.Right(Appl.SerialNo, 5) = "51482", 50, 0))) &
            New String(CChar(" "), 21 - Len(Mid((RstRslt.Fields(RstRslt.Fields.Count - 11).Value), Codes(1).FldStart(0), Codes(1).FldLen(0) - IIf(VB.Right(Appl.SerialNo, 5) = "51482", 50, 0))))
        'Καθαρές ημέρες εργασίας
        Dim Imeraos As Integer
        ' Each of the six KdtAsth values is divided by 10 and rounded, then the results are
        ' summed. For example, 30 and 40 with the rest zero give Imeraos = 7.
        Imeraos = RoundNum(Prtkin.KdtAsth(0) / 10, 0) +
            RoundNum(Prtkin.KdtAsth(1) / 10, 0) +
            RoundNum(Prtkin.KdtAsth(2) / 10, 0) +
            RoundNum(Prtkin.KdtAsth(3) / 10, 0) +
            RoundNum(Prtkin.KdtAsth(4) / 10, 0) +
            RoundNum(Prtkin.KdtAsth(5) / 10, 0)
        ' Sdasth uses the unrounded sum scaled by 100, so it differs from Imeraos. Sdays adds
        ' Khmeres to it.
        Sdasth = (Prtkin.KdtAsth(0) + Prtkin.KdtAsth(1) + Prtkin.KdtAsth(2) + Prtkin.KdtAsth(3) + Prtkin.KdtAsth(4) + Prtkin.KdtAsth(5)) * 100
        Sdays = Prtkin.Khmeres + Sdasth
        'Ημέρες εργασίας
        If Prtkin.Kapod = 0 Or Prtkin.Kapod = 6 Or Prtkin.Kapod = 9 Then
            ' Days are counted only for Kapod 0, 6 or 9. Mode 1 prints Kdays less Imeraos, mode 2
            ' prints the full Kdays and mode 3 prints only Imeraos. Any other Kapod prints "0" and
            ' adds nothing to Sums(0).
            Select Case Lbmodule.PopSelected
                Case 1
                    Wstr = Format(Prtkin.Kdays - Imeraos, "##0")
                    Sums(0) += Prtkin.Kdays - Imeraos
                Case 2
                    Wstr = Format(Prtkin.Kdays, "##0")
                    Sums(0) += Prtkin.Kdays
                Case 3
                    Wstr = Format(Imeraos, "##0")
                    Sums(0) += Imeraos
            End Select
        Else
            Wstr = "0"
        End If
        ' A value too wide for its column becomes a row of asterisks and is then right-aligned.
        ' Every column below repeats this width check.
        If VB.Len(Wstr) > 6 Then Wstr = (New String("*", 6))
        Wstr = New String(CChar(" "), 6 - VB.Len(Wstr)) & Wstr
        '6
        Lin = Lin & Wstr & " "
        '7
        'Αποδοχές τόπος
        '------------------------------------
        If Prtkin.IeisfTekm = 1 And Prtkin.IamoibTekm = 1 Then
            ' The rate is taken from Iklash when both Tekm flags are 1. With IypalOrom 2, Iklash
            ' 4000 and IergHours 100 it gives 4000/100*10 = "400.00".
            Select Case Prtkin.IypalOrom
                Case 0
                    Wstr = Format(Prtkin.Iklash / 100, "###,##0.00")
                Case 1
                    Wstr = Format(Prtkin.Iklash * 0.25, "###,##0.00")
                Case 2
                    Wstr = Format(Prtkin.Iklash / (Prtkin.IergHours) * 10, "###,##0.00")
            End Select
        Else
            ' Otherwise the larger of IergApod and Ksepidomata(0) is shown, or IergApod alone when
            ' IactSymb is 0. For example, 120000 against 100000 shows "1,200.00".
            If Prtkin.IergApod > Prtkin.Ksepidomata(0) Or Prtkin.IactSymb = 0 Then
                Wstr = Format(Prtkin.IergApod / 100, "###,##0.00")
            Else
                Wstr = Format(Prtkin.Ksepidomata(0) / 100, "###,##0.00")
            End If
        End If
        'Αποδοχές ορομίσθιο
        If Prtkin.IypalOrom = 2 And Prtkin.Korom <> 0 And (Prtkin.Kapod = 3 Or Prtkin.Kapod = 6) Then
            Wstr = Format(Prtkin.Korom / 100, "###,##0.00")
        End If
        If VB.Len(Wstr) > 10 Then Wstr = (New String("*", 10))
        'Προς τα αριστερά------------------------------------
        Wstr = New String(CChar(" "), 10 - VB.Len(Wstr)) & Wstr
        '10
        Lin = Lin & Wstr & " "
        '11
        Select Case Lbmodule.PopSelected
            ' Modes 1 and 2 add four fixed amounts, the first Ksposo column over 30 rows, Kaxia
            ' rows 0–11 and KepidAxia rows 0–4 whose KepAsf is 1. Mode 2 also adds the second
            ' Ksposo column.
            Case 1, 2
                Snum = Prtkin.Kprim + Prtkin.Kanadrom + Prtkin.KprosDoro + Prtkin.Kisol
                For K = 0 To 29
                    Snum = Snum + Prtkin.Ksposo(K, 0)
                    If Lbmodule.PopSelected = 2 Then
                        Snum = Snum + Prtkin.Ksposo(K, 1)
                    End If
                    If K < 12 Then
                        Snum = Snum + Prtkin.Kaxia(K)
                    End If
                    If K < 5 Then
                        If Prtkin.KepAsf(K) = 1 Then
                            Snum = Snum + Prtkin.KepidAxia(K)
                        End If
                    End If
                Next
            ' Mode 3 counts only the second Ksposo column.
            Case 3
                Snum = 0
                For K = 0 To 29
                    Snum = Snum + Prtkin.Ksposo(K, 1)
                Next
        End Select
        Sums(1) += Snum
        Wstr = Format(Snum / 100, "###,##0.00")
        If VB.Len(Wstr) > 10 Then Wstr = (New String("*", 10))
        Wstr = New String(CChar(" "), 10 - VB.Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "
        ' Snum still holds the previous column, so this column is that total plus the mode's extra
        ' amounts.
        Select Case Lbmodule.PopSelected
            Case 1
                Snum = Snum + Prtkin.Kmisthos
            Case 2
                Snum = Snum + Prtkin.Kmisthos + Prtkin.Kaxia3 + Prtkin.Kepidoma
            Case 3
                Snum = Snum + Prtkin.Kaxia3 + Prtkin.Kepidoma
        End Select
        Sums(2) += Snum
        Wstr = Format(Snum / 100, "###,##0.00")
        If VB.Len(Wstr) > 10 Then Wstr = (New String("*", 10))
        Wstr = New String(CChar(" "), 10 - VB.Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "
        ' The sentinel 255 makes the first package entry's type differ from the previous one for
        ' any Atype other than 255.
        Snum = 0
        Opaket = ""
        Dim OriginalTypePaketo As Byte = 255
        '------------------------------------------------------
        If EidTam.Text = "0001" Then
            '---------------------------------------------------------------------------------------
            Select Case Lbmodule.PopSelected
                Case 1
                    For K = 0 To 59
                        ' Entries with code "025" or a blank code are skipped. Opaket keeps the
                        ' first package code. A later amount counts only if it has the same code,
                        ' or Quanetia is set, or EergTyp is 1–3 and its type differs from the previous
                        ' entry's. Mode 1 excludes Atype 6.
                        If Trim(Prtkin.Apaket(K)) <> "025" And Trim(Prtkin.Apaket(K)) <> "" Then
                            If Prtkin.Atype(K) <> 6 And (Lbmodule.Appl.Quanetia Or (Opaket = "" Or (Opaket <> "" And Opaket = Trim(Prtkin.Apaket(K)))) Or
                                (Prtkin.EergTyp >= 1 And Prtkin.EergTyp <= 3 And Prtkin.Atype(K) <> OriginalTypePaketo)) Then
                                Snum = Snum + Prtkin.Aapod(K)
                            End If
                            If Opaket = "" Then Opaket = Trim(Prtkin.Apaket(K))
                            OriginalTypePaketo = Prtkin.Atype(K)
                        End If
                    Next K
                Case 2
                    For K = 0 To 59
                        If Trim(Prtkin.Apaket(K)) <> "025" And Trim(Prtkin.Apaket(K)) <> "" Then
                            If Lbmodule.Appl.Quanetia Or (Opaket = "" Or (Opaket <> "" And Opaket = Trim(Prtkin.Apaket(K)))) Or
                                (Prtkin.EergTyp >= 1 And Prtkin.EergTyp <= 3 And Prtkin.Atype(K) <> OriginalTypePaketo) Then
                                Snum = Snum + Prtkin.Aapod(K)
                            End If
                            If Opaket = "" Then Opaket = Trim(Prtkin.Apaket(K))
                            OriginalTypePaketo = Prtkin.Atype(K)
                        End If
                    Next K
                Case 3
                    For K = 0 To 59
                        If Trim(Prtkin.Apaket(K)) <> "025" And Trim(Prtkin.Apaket(K)) <> "" Then
                            ' Mode 3 keeps only Atype 6 entries, ignores EergTyp and does not
                            ' update OriginalTypePaketo.
                            If Prtkin.Atype(K) = 6 And
                                 (Lbmodule.Appl.Quanetia Or (Opaket = "" Or (Opaket <> "" And Opaket = Trim(Prtkin.Apaket(K))))) Then
                                Snum = Snum + Prtkin.Aapod(K)
                            End If
                            If Opaket = "" Then Opaket = Trim(Prtkin.Apaket(K))
                        End If
                    Next K
            End Select
        End If
        Sums(3) += Snum
        Wstr = Format(Snum / 100, "###,##0.00")
        If VB.Len(Wstr) > 10 Then Wstr = (New String("*", 10))
        Wstr = New String(CChar(" "), 10 - VB.Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "
        ' Esums holds four amounts computed by the caller. They are printed at widths 9, 10, 7 and
        ' 8 and added to Sums(4) through Sums(7).
        Snum = Esums(0)
        Sums(4) += Snum
        Wstr = Format(Snum / 100, "##,##0.00")
        If VB.Len(Wstr) > 9 Then Wstr = (New String("*", 9))
        Wstr = New String(CChar(" "), 9 - VB.Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "
        Snum = Esums(1)
        Sums(5) += Snum
        Wstr = Format(Snum / 100, "##,##0.00")
        If VB.Len(Wstr) > 10 Then Wstr = (New String("*", 10))
        Wstr = New String(CChar(" "), 10 - VB.Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "
        Snum = Esums(2)
        Sums(6) += Snum
        Wstr = Format(Snum / 100, "##,##0.00")
        If VB.Len(Wstr) > 7 Then Wstr = (New String("*", 7))
        Wstr = New String(CChar(" "), 7 - VB.Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "
        Snum = Esums(3)
        Sums(7) += Snum
        Wstr = Format(Snum / 100, "####0.00")
        If VB.Len(Wstr) > 8 Then Wstr = (New String("*", 8))
        Wstr = New String(CChar(" "), 8 - VB.Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "
        ' The net column is Esums(1) minus Esums(2) and Esums(3). For example, 50000 − 10000 −
        ' 5000 = 35000 prints "350.00".
        Snum = Esums(1) - Esums(2) - Esums(3)
        Sums(8) += Snum
        Wstr = Format(Snum / 100, "##,##0.00")
        If VB.Len(Wstr) > 9 Then Wstr = (New String("*", 9))
        Wstr = New String(CChar(" "), 9 - VB.Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "
        ' Only the first six characters of Stam are used, padded to six.
        Lin = Lin & VB.Left(Stam, 6) & New String(CChar(" "), 6 - VB.Len(VB.Left((Stam), 6)))
        ' The second argument is a key of 47-character segments. It holds field 0, then fields 0
        ' and 1, then fields 0 to 4 with field 3 zero-padded below 10 (5 becomes "05"). When
        ' SumYpo is unchecked it adds fields 0 and 5.
        Prt.PutLine(Lin & "1    ", (RstRslt.Fields(0).Value) &
            New String(CChar(" "), 47 - Len(RstRslt.Fields(0).Value)) & (RstRslt.Fields(0).Value) & New String(CChar(" "), 10 - Len(RstRslt.Fields(0).Value)) &
            (RstRslt.Fields(1).Value) & New String(CChar(" "), 10 - Len(RstRslt.Fields(1).Value)) &
            New String(CChar(" "), 47 - Len(RstRslt.Fields(0).Value & New String(CChar(" "), 10 - Len(RstRslt.Fields(0).Value)) &
                                            RstRslt.Fields(1).Value & New String(CChar(" "), 10 - Len(RstRslt.Fields(1).Value)))) &
            (RstRslt.Fields(0).Value) & New String(CChar(" "), 10 - Len(RstRslt.Fields(0).Value)) &
            (RstRslt.Fields(1).Value) & New String(CChar(" "), 10 - Len(RstRslt.Fields(1).Value)) & CStr(RstRslt.Fields(2).Value) &
            IIf(RstRslt.Fields(3).Value <= 9, "0", "") & CStr(RstRslt.Fields(3).Value) & CStr(RstRslt.Fields(4).Value) &
            New String(CChar(" "), 47 - Len(RstRslt.Fields(0).Value & New String(CChar(" "), 10 - Len(RstRslt.Fields(0).Value)) &
                                            RstRslt.Fields(1).Value & New String(CChar(" "), 10 - Len(RstRslt.Fields(1).Value)) &
                                            CStr(RstRslt.Fields(2).Value) & IIf(RstRslt.Fields(3).Value <= 9, "0", "") &
                                            CStr(RstRslt.Fields(3).Value) & CStr(RstRslt.Fields(4).Value))) &
            IIf(SumYpo.CheckState = System.Windows.Forms.CheckState.Unchecked, (RstRslt.Fields(0).Value) & New String(CChar(" "), 10 - Len(RstRslt.Fields(0).Value)) &
            (RstRslt.Fields(5).Value) & New String(CChar(" "), 10 - Len(RstRslt.Fields(5).Value)), ""))

        ' The line count is raised before ChgPage_PrtIKA so the page-change check sees the row
        ' just printed.
        LinNo = LinNo + 1
        ChgPage_PrtIKA(LinNo, Prt, RstRslt, Month_Renamed, Oapod, L)
    End Sub

End Class
