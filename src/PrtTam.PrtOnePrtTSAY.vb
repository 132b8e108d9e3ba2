' Builds the fund-contribution report for one fund slot and gathers per-employee pay totals for
' electronic submission. LoadTSAYdata checks the form's selections and reads the company's
' submission credentials. It then scans the month's pay records, picks for each the first fund
' slot with a listed code and nonzero contributions, stores that slot in the shared TamPos and
' adds the record's pay to a per-identifier total. PrtOne_PrtTSAY formats one 222-character row at
' slot TamPos and adds its figures into the caller's Sums, and PrtSums_PrtTSAY prints those sums
' under the same columns and then zeroes them. The printing pair share the fields Lin, Wstr and
' TamPos, so TamPos must hold the slot of the record being printed.
Imports ADODB

Partial Public Class PrtTam
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appends one employee row: counter, identifying fields, role label, wage column, period
    ''' label, one of two 63-character column groups chosen by IorioAsf, and a total. Amounts are
    ''' integers in hundredths, printed divided by 100. RowFnd is the caller's first-row flag, Lsums
    ''' holds this row's figures and Sums the running group totals.
    ''' </summary>
    Private Sub PrtOne_PrtTSAY(ByRef Sums() As Integer, ByRef Lsums() As Integer,
                               ByRef Prt As Lbprint, ByRef Prtkin As Lbprog.Kinrec, ByRef RstRslt As Recordset,
                               ByRef RowFnd As Boolean, ByRef Ocomp As String, ByRef Oapod As Byte)                                                   'Μερικά σύνολα ΤΣΑΥ

        Dim TasKer, TasEir As Integer
        ' Static keeps the counter across calls; it restarts only when the caller passes RowFnd as
        ' False.
        Static ErgNum As Short

        ' Setup runs once per report, because RowFnd is set True right after it.
        If RowFnd = False Then
            ErgNum = 0
            Prt.MdiParent = Main
            Prt.Show()
            Prt.InitTitles("LbCompDt  ErgDt     KinDt     YpoDt     TamDt", "Εταιρεία  Εργ/μενος Κιν.Μισθ. Υποκ/μα   Ταμείο")
        End If
        RowFnd = True

        ' Cleared each row because several slots are filled only in some branches; an unset slot
        ' prints and adds as zero.
        For I = 0 To 13 : Lsums(I) = 0 : Next I

        ' Field 0 and field 4 go back to the caller through the ByRef parameters.
        Ocomp = RstRslt.Fields(0).value
        Oapod = RstRslt.Fields(4).value

        ' Both figures add columns 0 and 1 of the pay record's arrays at fund slot TamPos.
        TasKer = Prtkin.KergazAx(TamPos, 0) + Prtkin.KergazAx(TamPos, 1)    'Εργαζόμενοι - Εργοδότης
        TasEir = Prtkin.KergodAx(TamPos, 0) + Prtkin.KergodAx(TamPos, 1)    'Εισφορές Εργ. - Εργοδ.
        ' The counter is right-aligned in three characters plus a space, e.g. 7 gives "  7 ".
        ErgNum += 1  'Αυξάνω ένα για τον Εργαζόμενο παρακάτω.
        'Κοινά στοιχεία του εργαζόμενου
        Lin = New String(" "c, 3 - Len(CStr(ErgNum))) & CStr(ErgNum) & " " 'Deloume oti prokeite gia T.S.A.Y.
        ' Each field is cut to a fixed length and padded one wider, keeping the prefix at
        ' 4+16+8+16 = 44 characters.
        Lin = Lin + Mid(RstRslt.Fields(5).value, 1, 15) + Space(16 - Len(Mid(RstRslt.Fields(5).value, 1, 15)))
        Lin = Lin + Mid(RstRslt.Fields(6).value, 1, 7) + Space(8 - Len(Mid(RstRslt.Fields(6).value, 1, 7)))
        ' Fields 7 and 8 hold one 10- and one 5-character segment per fund slot; TamPos picks the
        ' segment.
        Lin += Mid(RstRslt.Fields(7).value, TamPos * 10 + 1, 10) & Mid(RstRslt.Fields(8).value, TamPos * 5 + 1, 5) &
                   Space(16 - Len(Mid(RstRslt.Fields(7).value, TamPos * 10 + 1, 10) & Mid(RstRslt.Fields(8).value, TamPos * 5 + 1, 5)))

        ' Adds 13 characters; with the 44-character prefix, the 10-character wage column and the
        ' 9-character period label this makes the 76 characters PrtSums_PrtTSAY leaves blank.
        If Prtkin.IypalOrom = 3 Then Lin += "       Υπευθ " Else Lin += "       Υπαλλ "

        '0 -Imeromisthio ergazomenou stoixeion
        If Prtkin.Kposost(TamPos, 1) Then   'Kata periptosi period. isxyv.
            ' E.g. TasEir 2000 with rate 200000 gives 10000, printed as 100.00. A zero rate skips
            ' the division and leaves the column out.
            Lsums(0) = RoundNum(TasEir * (1000000 / Prtkin.Kposost(TamPos, 1)), 0)
            Wstr = Format(Lsums(0) / 100, "###,##0.00")
            Wstr = Space(9 - Len(Wstr)) & Wstr
            Lin = Lin & Wstr & " "
        End If

        ' Every label is 9 characters wide; code 0 pads month/year to 9.
        Select Case Prtkin.Kapod
            Case Is = 0
                Wstr = Prtkin.Kmonth & "/" & Prtkin.Ketos
                Wstr = Wstr & Space(9 - Len(Wstr))
            Case Is = 1 : Wstr = "Δ.Πάσχα  "
            Case Is = 2 : Wstr = "Δ.Χρ/νων "
            Case Is = 3 : Wstr = "Επ.Αδειας"
            Case Is = 6 : Wstr = "Αδεια    "
            Case Is = 9 : Wstr = "Αναδ/μικα"
        End Select
        Lin += Wstr

        ' With a nonzero rate each branch writes its own group of exactly 63 characters (five
        ' 11-wide and one 8-wide column) and 63 blanks for the other group, in opposite order, so
        ' each group keeps its column position.
        If Prtkin.IorioAsf = 1 Then  'Neo Asfalistiko Systema
            'Programma 105 Gia to neo Asf/ma dialegei tin kalyteri periptosi apo afta duo.
            If Prtkin.Kposost(TamPos, 1) Then   'Kata periptosi period. isxyv.
                ' The share goes into slot 1 when rate 0 equals 50000, otherwise into slot 2; the
                ' other stays zero from the clearing, so Lsums(3) can subtract both.
                If Prtkin.Kposost(TamPos, 0) = 50000 Then
                    'Eimai stis 100% kai dialegei Ergatikis.
                    Lsums(1) = RoundNum(Lsums(0) * (Prtkin.Kposost(TamPos, 0) / 1000000), 0) 'Anlogia kai stis KIN
                Else
                    Lsums(2) = RoundNum(Lsums(0) * (Prtkin.Kposost(TamPos, 0) / 1000000), 0) 'Basikos minas
                End If
                ' Adds both columns of slot TamPos+2.
                Lsums(3) = TasKer - Lsums(1) - Lsums(2) + Prtkin.KergazAx(TamPos + 2, 0) + Prtkin.KergazAx(TamPos + 2, 1)
                Wstr = Format(Lsums(3) / 100, "###,##0.00")
                Wstr = Space(10 - Len(Wstr)) & Wstr
                Lin = Lin & Wstr & " "
                ' Rate in units of 10000: 200000 gives divisor 20, so TasEir 2000 yields
                ' 2000*13.33/20 = 1333; Lsums(5) is the rest of TasEir.
                Lsums(4) = RoundNum(TasEir * 13.33 / (Prtkin.Kposost(TamPos, 1) / 10000), 0)
                Wstr = Format(Lsums(4) / 100, "###,##0.00")
                Wstr = Space(10 - Len(Wstr)) & Wstr
                Lin = Lin & Wstr & " "
                ' Columns print in the order 3, 4, 1, 2, 5, 6, which PrtSums_PrtTSAY repeats.
                Wstr = Format(Lsums(1) / 100, "###,##0.00")
                Wstr = Space(10 - Len(Wstr)) & Wstr
                Lin = Lin & Wstr & " "
                Wstr = Format(Lsums(2) / 100, "###,##0.00")
                Wstr = Space(10 - Len(Wstr)) & Wstr
                Lin = Lin & Wstr & " "
                Lsums(5) = TasEir - Lsums(4)
                Wstr = Format(Lsums(5) / 100, "###,##0.00")
                Wstr = Space(10 - Len(Wstr)) & Wstr
                Lin = Lin & Wstr & " "
                ' Slot TamPos+1 goes in a 7-wide column.
                Lsums(6) = Prtkin.KergazAx(TamPos + 1, 0) + Prtkin.KergazAx(TamPos + 1, 1)
                Wstr = Format(Lsums(6) / 100, "###,##0.00")
                Wstr = Space(7 - Len(Wstr)) & Wstr
                Lin = Lin & Wstr & " "
            End If
            'Agnoo orio asfalisis
            Lin += Space(63)
        Else
            ' Blanks first, so this group lands after the other group's 63 characters.
            Lin += Space(63)
            If Prtkin.Kposost(TamPos, 1) Then   'Kata periptosi period. isxyv.
                ' Each division by rate 0 is guarded; at zero, slots 7, 10 and 12 stay zero. Since
                ' 6.55 = 2.55 + 4 they split TasKer up to rounding: TasKer 1310 with rate 131000
                ' (divisor 13.1) gives 655, 255 and 400.
                If Prtkin.Kposost(TamPos, 0) Then
                    'Ginetai prohpothetiki analisi
                    Lsums(7) = RoundNum(TasKer - (TasKer * 6.55 / (Prtkin.Kposost(TamPos, 0) / 10000)), 0)
                End If
                Wstr = Format(Lsums(7) / 100, "###,##0.00")
                Wstr = Space(10 - Len(Wstr)) & Wstr
                Lin = Lin & Wstr & " "
                Lsums(8) = Prtkin.KergazAx(TamPos + 1, 0) + Prtkin.KergazAx(TamPos + 1, 1)
                Wstr = Format(Lsums(8) / 100, "###,##0.00")
                Wstr = Space(7 - Len(Wstr)) & Wstr
                Lin = Lin & Wstr & " "
                ' Same formula as Lsums(4); Lsums(11) is the remainder of TasEir.
                Lsums(9) = RoundNum(TasEir * 13.33 / (Prtkin.Kposost(TamPos, 1) / 10000), 0)
                Wstr = Format(Lsums(9) / 100, "###,##0.00")
                Wstr = Space(10 - Len(Wstr)) & Wstr
                Lin = Lin & Wstr & " "
                If Prtkin.Kposost(TamPos, 0) Then
                    Lsums(10) = RoundNum(TasKer * 2.55 / (Prtkin.Kposost(TamPos, 0) / 10000), 0)
                End If
                Wstr = Format(Lsums(10) / 100, "###,##0.00")
                Wstr = Space(10 - Len(Wstr)) & Wstr
                Lin = Lin & Wstr & " "
                Lsums(11) = TasEir - Lsums(9)
                Wstr = Format(Lsums(11) / 100, "###,##0.00")
                Wstr = Space(10 - Len(Wstr)) & Wstr
                Lin = Lin & Wstr & " "
                If Prtkin.Kposost(TamPos, 0) Then
                    Lsums(12) = RoundNum((TasKer * 4) / (Prtkin.Kposost(TamPos, 0) / 10000), 0)
                End If
                Wstr = Format(Lsums(12) / 100, "###,##0.00")
                Wstr = Space(10 - Len(Wstr)) & Wstr
                Lin = Lin & Wstr & " "
            End If
        End If

        ' Computed in both branches, so the total is always the last column.
        Lsums(13) = TasKer + TasEir + Prtkin.KergazAx(TamPos + 1, 0) + Prtkin.KergazAx(TamPos + 1, 1)
        Wstr = Format(Lsums(13) / 100, "###,##0.00")
        Wstr = Space(10 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "

        ' Pads to the fixed 222-character body; a 5-character marker follows ("6    " for rows).
        Lin += Space(222 - Len(Lin))

        ' The second argument is three 47-character keys of growing detail: field 0; fields 0 and
        ' 1 at 10 characters each; and those plus fields 2, 3 and 4, with field 3 given a leading
        ' zero at 9 or below, e.g. 7 becomes "07".
        Prt.PutLine(Lin + "6    ", RstRslt.Fields(0).value & Space(47 - Len(RstRslt.Fields(0).value)) & RstRslt.Fields(0).value &
                    Space(10 - Len(RstRslt.Fields(0).value)) & RstRslt.Fields(1).value & Space(10 - Len(RstRslt.Fields(1).value)) &
                    Space(47 - Len(RstRslt.Fields(0).value & Space(10 - Len(RstRslt.Fields(0).value)) & RstRslt.Fields(1).value &
                                   Space(10 - Len(RstRslt.Fields(1).value)))) &
                    RstRslt.Fields(0).value & Space(10 - Len(RstRslt.Fields(0).value)) & RstRslt.Fields(1).value &
                    Space(10 - Len(RstRslt.Fields(1).value)) & CStr(RstRslt.Fields(2).value) &
                    IIf(RstRslt.Fields(3).value <= 9, "0", "") & CStr(RstRslt.Fields(3).value) & CStr(RstRslt.Fields(4).value) &
                    Space(47 - Len(RstRslt.Fields(0).value & Space(10 - Len(RstRslt.Fields(0).value)) & RstRslt.Fields(1).value &
                                   Space(10 - Len(RstRslt.Fields(1).value)) & CStr(RstRslt.Fields(2).value) &
                                   IIf(RstRslt.Fields(3).value <= 9, "0", "") & CStr(RstRslt.Fields(3).value) & CStr(RstRslt.Fields(4).value))))

        ' Sums is shifted by one, Sums(0) collecting Lsums(1) up to Sums(12) collecting Lsums(13),
        ' so Lsums(0) is never totalled.
        For I = 0 To 12
            Sums(I) = Sums(I) + Lsums(I + 1)
        Next

    End Sub

    ''' <summary>
    ''' Prints the group totals from PrtOne_PrtTSAY, then zeroes them. Order 2, 3, 0, 1, 4, 5, then
    ''' 6 to 12 maps to row slots 3, 4, 1, 2, 5, 6 and 7 to 13, matching the row columns.
    ''' </summary>
    Private Sub PrtSums_PrtTSAY(ByRef Prt As Lbprint, ByRef Sums() As Integer)
        Prt.PutLine(Space(222) + "0^   ", "") 'Gia na kanei rollover logo 3-shmirou kai 7-wn 

        ' Blanks cover the row's prefix, role, wage and period columns, none of which are
        ' totalled.
        Lin = Space(76)
        Wstr = Format(Sums(2) / 100, "###,##0.00")
        Wstr = Space(10 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "
        Wstr = Format(Sums(3) / 100, "###,##0.00")
        Wstr = Space(10 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "
        Wstr = Format(Sums(0) / 100, "###,##0.00")
        Wstr = Space(10 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "
        Wstr = Format(Sums(1) / 100, "###,##0.00")
        Wstr = Space(10 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "
        Wstr = Format(Sums(4) / 100, "###,##0.00")
        Wstr = Space(10 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "
        ' No thousands separator so a value like 1234.56 fits 7 characters instead of becoming
        ' "1,234.56".
        Wstr = Format(Sums(5) / 100, "###0.00")
        Wstr = Space(7 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "
        For I = 6 To 12
            Select Case I
                Case Is = 7 : Wstr = Format(Sums(I) / 100, "#####0.00")
                                        Wstr = Space(7 - Len(Wstr)) & Wstr
                Case Else : Wstr = Format(Sums(I) / 100, "###,##0.00")
                                        Wstr = Space(10 - Len(Wstr)) & Wstr
            End Select
            Lin = Lin & Wstr & " "
        Next
        Lin += Space(222 - Len(Lin))
        ' Marker "6#   " sets the totals line apart from rows ("6    ").
        Prt.PutLine(Lin + "6#   ", "")
        For I = 0 To 12
            Sums(I) = 0
        Next
    End Sub

    ''' <summary>
    ''' Collects for the selected company, year and month one pay total per employee identifier into
    ''' TsayErg and TsayApod, with ErgCnt as the last used index, and stores the credentials, pay
    ''' type and period in shared fields.
    ''' </summary>
    Private Sub LoadTSAYdata()
        Dim RsTmp As New Recordset

        Dim Tmp1(), Tmp2() As String
        Dim Tmp3() As Byte
        Dim J As Byte
        Dim TmpX() As Integer
        Dim Kin As New Lbprog.Kinrec

        ' Only Tmp1 is used below, as the list of fund codes to match.
        ReDim Tmp1(99)
        ReDim Tmp2(99)
        ReDim Tmp3(99)
        ReDim TmpX(99)

        Kin.Initialize()

        ' Set before the checks so an early exit leaves the count at none.
        ErgCnt = -1
        ' Requires one company (both code boxes equal and filled) and rejects pay-type index 9.
        If Ccode(0).Text <> Ccode(1).Text Or Trim(Ccode(0).Text) = "" Or Trim(Ccode(1).Text) = "" Or Apod.SelectedIndex = 9 Then
            MsgBox("Επιτρεπεται μια εταιρεία και ενα ειδος αποδοχών για να εκτελεστει η ηλεκρονική αποστολή ",
                    MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Exit Sub
        End If

        'Kanei kataxorisi catsay kai password meta apo elegxo arxeioy

        RsTmp.Open("Select CtsayCode,CtsayPass From Company Where Ccode='" & Replace(Trim(Ccode(0).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        ' The query doubles single quotes in the company code; the static cursor gives a usable
        ' RecordCount.
        If RsTmp.RecordCount > 0 Then
            TsayCode = RsTmp.Fields(0).Value
            TsayPass = RsTmp.Fields(1).Value
        End If
        RsTmp.Close()

        If Trim(TsayCode) = "" Or Trim(TsayPass) = "" Then
            MsgBox("Ανύπαρκτα στοιχεία χρήστη για ηλεκτρονική αποστολή.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Exit Sub
        End If

        'Customize gia ayto to programma
        For I = 0 To 199
            ' Clears all 200 slots of both arrays.
            TsayErg(I) = ""
            TsayApod(I) = 0
        Next I
        GetTameia(Tmp1, Tmp2, Tmp3, TmpX)

        'Emfanizei to profil pou egine h katataxi
        TsayApd = Apod.SelectedIndex
        ' Val gives 0 for non-numeric text in the boxes.
        TsayPeriod = Val(Mon(0).Text)
        TsayEtos = Val(Etos.Text)

        'h minas kai to etos pou exei epileksei
        Sql = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod,Ergaz.EariMhtr " &
               "From Kins Inner Join Ergaz On Ergaz.Ccode=Kins.Ccode And Ergaz.Ecode=Kins.Ecode " &
               "Where Kins.OthPrg=0 And Kins.Ccode='" & Replace(Trim(Ccode(0).Text), "'", "''") & "' " &
               "And Kins.Kapod In (" & Apod.SelectedIndex & IIf(Apod.SelectedIndex = 0, ",6", "") &
               ") And Kins.Ketos=" & Val(Etos.Text) & " And Kins.Kmonth=" & Val(Mon(0).Text) &
               " Order By Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod"

        ' Selects the month's records of the chosen pay type, adding type 6 when index 0 is
        ' chosen; field 5 holds a 10-character identifier segment per fund slot.
        RsTmp.Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If RsTmp.RecordCount > 0 Then
            RsTmp.MoveFirst()
            Do
                Kin.Ccode = RsTmp.Fields(0).Value
                Kin.Ecode = RsTmp.Fields(1).Value
                Kin.Ketos = RsTmp.Fields(2).Value
                Kin.Kmonth = RsTmp.Fields(3).Value
                Kin.Kapod = RsTmp.Fields(4).Value
                LoadKinKin(Kin, False, True, True, False, False, False, False, False)
                CalcKinSums(Kin)
                ' TamPos becomes the first of the 12 slots whose code is non-blank, appears in
                ' Tmp1 and has a nonzero contribution; Exit For leaves only the inner loop, so the
                ' check below ends the outer one.
                TamPos = -1
                For I = 0 To 11
                    For J = 0 To 99
                        If Kin.KtamCod(I) = Tmp1(J) And
                            Trim(Kin.KtamCod(I)) <> "" And
                            (Kin.KergazAx(I, 0) + Kin.KergodAx(I, 0) + Kin.KergazAx(I, 1) + Kin.KergodAx(I, 1)) <> 0 Then
                            TamPos = I
                            Exit For
                        End If
                    Next
                    If TamPos <> -1 Then Exit For
                Next I

                If TamPos <> -1 Then
                    Dim Fnd As Boolean

                    ' In VB a variable declared inside a loop keeps its value between passes, so
                    ' Fnd is reset here.
                    Fnd = False
                    If ErgCnt <> -1 Then
                        For I = 0 To ErgCnt
                            If TsayErg(I) = Trim(Mid(RsTmp.Fields(5).Value, TamPos * 10 + 1, 10)) Then
                                Fnd = True : Exit For
                            End If
                        Next
                    End If
                    If Fnd = False Then
                        ErgCnt += 1
                        ' The 201st distinct identifier exceeds the 200 slots; ErgCnt -1 discards
                        ' everything gathered and the loop stops.
                        If ErgCnt > 199 Then
                            MsgBox("Υπερβαση 199 εργαζομένων", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
                            ErgCnt = -1 : Exit Do
                        End If

                        TsayErg(ErgCnt) = Trim(Mid(RsTmp.Fields(5).Value, TamPos * 10 + 1, 10))
                        ' Records with the same identifier add up, e.g. pay of 50000 and 30000
                        ' gives 80000.
                        TsayApod(ErgCnt) = TsayApod(ErgCnt) + Kin.Sapod
                    Else
                        TsayApod(I) = TsayApod(I) + Kin.Sapod
                    End If
                End If
                RsTmp.MoveNext()
            Loop Until RsTmp.EOF
        End If
        RsTmp.Close()
        RsTmp = Nothing
    End Sub
End Class
