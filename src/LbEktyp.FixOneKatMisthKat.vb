' Builds and prints a payroll listing for one period and one selection of companies, employees and
' Kypo values. One SQL query over Kins, Ergaz and Company is assembled from the filter arguments,
' and its rows are then walked in sorted order. For each row, the record is loaded into Prtkin
' through Lbprog.LoadKinKin and Lbprog.CalcKinSums, then passed to PrtOne_MisthKat together with
' the YpoSums array. Group breaks on company, Kypo and Kapod call PrtYpoSums_MisthKat to print
' subtotals, and PrtSums_MisthKat prints company totals. When Taxin is above 1, the rows are
' rescanned once per Codes entry and only rows carrying that code are printed.
Partial Module LbEktyp

    ''' <summary>
    ''' RowsFnd is shared with the caller through ByRef, so the print window is shown and its titles
    ''' are set only by the first call that finds rows. EpilComp and EpilErg are fixed-width lists
    ''' of 10-character codes, and their length must be a multiple of 10 for the splitting loops to
    ''' end cleanly.
    ''' </summary>
    Private Sub FixOneKat_MisthKat(ByRef Prt As Lbprint,
                           ByRef Prtkin As Lbprog.Kinrec, ByVal AsfHm As Boolean,
                           ByVal PrtParat As Boolean, ByVal Analysh As Boolean,
                           ByVal PrtNewLin As Boolean, ByVal Synola As Boolean,
                           ByVal PrtOrar As Boolean,
                           ByRef RowsFnd As Boolean,
                           ByVal DuplexPrt As Byte, ByVal Oikodom As Boolean,
                           ByVal PrtRest As Boolean, ByVal PerYpo As Boolean,
                           ByVal EidosKin As Boolean, ByVal EpilComp As String,
                           ByVal Taxin As Byte,
                           ByVal Acomp As String, ByVal Ecomp As String,
                           ByVal Mcomp As String, ByVal Akk As String,
                           ByVal Ekk As String, ByVal Mkk As String,
                           ByVal Aerg As String, ByVal Eerg As String,
                           ByVal Merg As String,
                           ByVal Aypo As String, ByVal Eypo As String,
                           ByVal Mypo As String,
                           ByVal Etos As Integer, ByVal Mon1 As Byte,
                           ByVal Mon2 As Byte, ByVal Mon As Byte,
                           ByVal Apods As String, ByVal Hours As Byte,
                           ByVal Gdbr As Boolean, ByVal EpilErg As String)
        Dim Kin As New ADODB.Recordset, Kod As New ADODB.Recordset
        ' YpoSums is a 16 by 4 accumulator handed to the print helpers; its column 3 holds the
        ' company totals that are printed and cleared at each company break.
        Dim YpoSums(15, 3) As Integer, I1 As Byte, X As Integer, Z1 As Short
        Dim Apoy As String = "", Aper As String = "", Aorar1 As String = ""
        ' Ypoy1 holds the last Kapod seen, and 255 marks that no Kapod has been seen yet, so the
        ' first row does not print an empty subtotal.
        Dim MatchCod As String = "", Ypoy1 As Byte = 255
        Dim P2 As Boolean, Sql As String, Sql1 As String, Orar As Single

        ' Orar keeps 100 unless Taxin is 2; that case overrides it per row from a stored value
        ' divided by 100.
        Z1 = 0 : Orar = 100

        ' The trailing columns are counted from the end by the loops below: Count-1 is Ypoper, -2
        ' Cepon, -3 Kypo, -4 Kapod, -5 Kmonth, -6 Ketos, -7 Camt, -8 CafmTayf. Adding columns
        ' after Ergaz.* would shift every one of these offsets.
        Sql = "Select Ergaz.*,CsynErg,CafmTayf,Camt,Kins.Ketos," &
            "Kins.Kmonth,Kins.Kapod,Kins.Kypo,Company.Cepon," &
            "(Select Yaddr From Ypo Where Ypo.Ccode=Kins.Ccode And Ypo.Ycode=Kins.Kypo)" &
            " As Ypoper" &
            " From (Kins Inner Join Ergaz On Kins.Ccode=Ergaz.Ccode And" &
            " Kins.Ecode=Ergaz.Ecode) Inner Join Company On Company.Ccode=Kins.Ccode" &
            " Where Kins.Ketos=" & CStr(Etos) &
            " And Kins.Kmonth=" & CStr(Mon) & " And Kins.Kapod In " & Apods

        If Not Oikodom Then Sql = Sql & " And Kins.Koikodom=0"
        If Not PrtRest Then Sql = Sql & " And (Ergaz.EypalOrom<=2 Or " &
                                  "Ergaz.EypalOrom=4 Or Ergaz.EypalOrom=6)"

        If EpilComp = "" Then
            ' And binds tighter than Or, so this reads Acomp set, or Ecomp set, or (Mcomp set and
            ' not ten asterisks). Ten asterisks in Mcomp therefore act as no mask.
            If Acomp <> "" Or Ecomp <> "" Or Mcomp <> "" And Mcomp <> New String("*", 10) Then
                ' Both range bounds are always added together once any company filter is given, so
                ' an empty bound takes part in the comparison as an empty string.
                Sql = Sql & " And Kins.Ccode>='" & Replace(Trim(Acomp), "'", "''") &
                                   "' And Kins.Ccode<='" & Replace(Trim(Ecomp), "'", "''") & "'"
                If Mcomp <> "" And Mcomp <> New String("*", 10) Then Sql = Sql & " And Kins.Ccode Like '" & Replace(Trim(Mcomp), "'", "''") & "'"

                ' The employee and Kypo filters are nested inside the company-range branch, so
                ' they apply only when some company filter is set and EpilComp is empty.
                If Aerg <> "" Or Eerg <> "" Or Merg <> "" And Merg <> New String("*", 10) Then
                    Sql = Sql & " And Kins.Ecode>='" & Replace(Trim(Aerg), "'", "''") &
                                         "' And Kins.Ecode<='" & Replace(Trim(Eerg), "'", "''") & "'"
                    If Merg <> "" And Merg <> New String("*", 10) Then Sql = Sql & " And Kins.Ecode Like '" & Replace(Trim(Merg), "'", "''") & "'"
                End If

                If Aypo <> "" Or Eypo <> "" Or Mypo <> "" And Mypo <> New String("*", 4) Then
                    Sql = Sql & " And Kins.Kypo>='" & Replace(Trim(Aypo), "'", "''") &
                                         "' And Kins.Kypo<='" & Replace(Trim(Eypo), "'", "''") & "'"
                    If Mypo <> "" And Mypo <> New String("*", 4) Then Sql = Sql & " And Kins.Kypo Like '" & Replace(Trim(Mypo), "'", "''") & "'"
                End If
            End If
        Else
            ' Each 10-character slice becomes one equality term. For example, "C1" and "C2", each
            ' padded to 10, give "Ergaz.Ccode='C1' Or Ergaz.Ccode='C2' Or "; the final " Or " (4
            ' characters) is then cut off and the parenthesis closed.
            Sql = Sql & " And ("
            Do
                Sql = Sql & "Ergaz.Ccode='" & Replace(Trim(Mid(EpilComp, 1, 10)), "'", "''") & "' Or "
                EpilComp = Right(EpilComp, Len(EpilComp) - 10)
            Loop Until EpilComp = ""
            Sql = Left(Sql, Len(Sql) - 4) & ")"
        End If

        ' The explicit employee list is added independently of the company filters above, so it
        ' narrows whichever company selection was built.
        If EpilErg <> "" Then
            Sql = Sql & " And ("
            Do
                Sql = Sql & "Ergaz.Ecode='" & Replace(Trim(Mid(EpilErg, 1, 10)), "'", "''") & "' Or "
                EpilErg = Right(EpilErg, Len(EpilErg) - 10)
            Loop Until EpilErg = ""
            Sql = Left(Sql, Len(Sql) - 4) & ")"
        End If

        If Hours <> 0 Then Sql = Sql & " And Ehours=" & CStr(Hours)

        ' The sort order must match the break checks below: Ccode first, then Kypo when PerYpo,
        ' and, with EidosKin, Kapod before the employee key, so that each group arrives in one
        ' contiguous run. Taxin picks the employee key: Ecode for 0, Eepon for 1 and 2, and Ekathg
        ' then Eepon for 3.
        Select Case Taxin
            Case 0
                If EidosKin Then
                    Sql = Sql & " Order By Kins.Ccode," &
                                   IIf(PerYpo, "Kins.Kypo,", "") &
                                   "Kins.Kapod,Ergaz.Ecode"
                Else
                    Sql = Sql & " Order By Kins.Ccode," &
                                   IIf(PerYpo, "Kins.Kypo,", "") &
                                   "Ergaz.Ecode,Kins.Kapod"
                End If
            Case 1, 2
                If EidosKin Then
                    Sql = Sql & " Order By Kins.Ccode," &
                                   IIf(PerYpo, "Kins.Kypo,", "") &
                                   "Kins.Kapod,Ergaz.Eepon"
                Else
                    Sql = Sql & " Order By Kins.Ccode," &
                                   IIf(PerYpo, "Kins.Kypo,", "") &
                                   "Ergaz.Eepon,Kins.Kapod"
                End If
            Case 3
                If EidosKin Then
                    Sql = Sql & " Order By Kins.Ccode," &
                                   IIf(PerYpo, "Kins.Kypo,", "") &
                                   "Kins.Kapod,Ergaz.Ekathg,Ergaz.Eepon"
                Else
                    Sql = Sql & " Order By Kins.Ccode," &
                                   IIf(PerYpo, "Kins.Kypo,", "") &
                                   "Ergaz.Ekathg,Ergaz.Eepon,Kins.Kapod"
                End If
        End Select

        ' For Taxin 2 and 3, the listing is grouped by Codes entries rather than printed once.
        If Taxin > 1 Then

            If Taxin = 2 Then
                ' Taxin 2 takes Codes whose Ccode lies between '05'+Akk and '05'+Ekk, optionally
                ' masked by Mkk. Taxin 3 takes every Codes entry starting with '02'.
                Sql1 = "Select * From Codes Where Ccode>='05" & Replace(Akk, "'", "''") &
                                    "' And Ccode<='05" & Replace(Ekk, "'", "''") & "'"
                If Mkk <> "" And Mkk <> New String("*", 4) Then Sql1 = Sql1 & " And Ccode Like '05" &
                                           Replace(Trim(Mkk), "'", "''") & "'"
            Else
                Sql1 = "Select * From Codes Where Left(Ccode,2)='02'"

            End If

            Sql1 = Sql1 & " Order By Ccode"

            ' A static cursor gives a usable RecordCount and lets Kin be rewound with MoveFirst
            ' for each code.
            Kod.Open(Sql1, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)

            If Kod.RecordCount > 0 Then

                Kod.MoveFirst()

                Kin.Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)

                If Kin.RecordCount > 0 Then

                    If Not RowsFnd Then
                        RowsFnd = True
                        Prt.MdiParent = Main
                        Prt.Show()
                        Prt.InitTitles("LbCompDt  ErgDt     KinDt     YpoDt     EpiDt     TamDt",
                                       "Εταιρεία  Εργ/μενος Κιν.Μισθ. Υποκ/μα    Επίδομα   Ταμείο")
                    End If

                    Lbprog.Duplex = DuplexPrt

                    Do

                        ' P2 records whether any row matched the current code, so the closing
                        ' subtotal is printed only for codes that produced lines.
                        P2 = False
                        Kin.MoveFirst()

                        Do

                            If Taxin = 2 Then
                                ' InStr finds the code's last four characters inside a packed
                                ' field of 4-character slots.
                                X = InStr(1, Kin.Fields(21).Value, Right(Kod.Fields(0).Value, 4))
                            Else
                                X = InStr(1, Kin.Fields(30).Value, Right(Kod.Fields(0).Value, 4))
                            End If

                            ' Only a match starting on a slot boundary counts. For example, code
                            ' ending "0045" in "00120045" gives X=5, and 5 Mod 4 = 1, so it is
                            ' accepted. A match straddling two slots gives a remainder other than
                            ' 1, and "not found" (X=0) gives 0, so both are rejected.
                            If X Mod 4 = 1 Then
                                P2 = True

                                If Taxin = 2 Then
                                    ' The slot number picks the matching stored value: X=5 gives
                                    ' (5+3)\4 = 2, so field 23 is read. A stored 5000 then yields
                                    ' Orar = 50.
                                    Orar = Kin.Fields(21 + (X + 3) \ 4).Value / 100
                                Else
                                    Orar = 100
                                End If

                                ' The code's description from Kod.Fields(1) is printed once per
                                ' code as a header, padded to 183 characters before the suffix.
                                If MatchCod <> Kod.Fields(0).Value Or MatchCod = "" Then
                                    Z1 = 0
                                    Lin(0) = Kod.Fields(1).Value
                                    Prt.PutLine(Lin(0) & New String(" ", 183 - Len(Lin(0))) &
                                                        "1^   ", "")
                                    MatchCod = Kod.Fields(0).Value
                                End If

                                ' A change of Fields(0) closes the previous company's subtotals.
                                ' In this branch, the company header line is printed only for the
                                ' first company under each code, because Apoy is cleared only when
                                ' the code changes.
                                If Apoy <> Trim(Kin.Fields(0).Value) Or Apoy = "" Then
                                    Z1 = 0
                                    If Apoy <> "" Then PrtYpoSums_MisthKat(Prt, Kin, Kod, Aorar1,
                                            YpoSums, I1, AsfHm, Synola,
                                            Etos, Mon1, Mon2, Mon, Taxin)
                                    If Apoy = "" Then
                                        ' Cepon is padded to 41 characters, so it must not be
                                        ' longer than that, or New String would receive a negative
                                        ' count.
                                        Lin(0) = Kin.Fields(Kin.Fields.Count - 2).Value &
                                                      New String(" ", 41 - Len(Kin.Fields(Kin.Fields.Count - 2).Value)) &
                                            IIf(Mon1 <> Mon2,
                                                CStr(Etos) & "/" & CStr(Mon), "")
                                        Prt.PutLine(Lin(0) & New String(" ", 183 - Len(Lin(0))) &
                                                            "1^   ", Kin.Fields(0).Value)
                                    End If
                                    ' The company break also resets Aper, Ypoy1 and Aorar1 to the
                                    ' current row, so the Kypo and Kapod checks below do not fire
                                    ' a second, duplicate subtotal on the same row.
                                    Apoy = Trim(Kin.Fields(0).Value)
                                    Ypoy1 = Kin.Fields(Kin.Fields.Count - 4).Value
                                    Aper = Trim(Kin.Fields(Kin.Fields.Count - 3).Value)
                                    Aorar1 = Kin.Fields(Kin.Fields.Count - 1).Value
                                End If

                                ' When PerYpo is set, a change of Kypo flushes subtotals. An empty
                                ' Kypo keeps the condition true, but the Aper <> "" guard stops an
                                ' empty subtotal from being printed.
                                If (Aper <> Trim(Kin.Fields(Kin.Fields.Count - 3).Value) Or Aper = "") And PerYpo Then
                                    Z1 = 0
                                    If Aper <> "" Then PrtYpoSums_MisthKat(Prt, Kin, Kod, Aorar1,
                                            YpoSums, I1, AsfHm, Synola,
                                            Etos, Mon1, Mon2, Mon, Taxin)
                                    Aper = Trim(Kin.Fields(Kin.Fields.Count - 3).Value)
                                    Aorar1 = Kin.Fields(Kin.Fields.Count - 1).Value
                                    Ypoy1 = Kin.Fields(Kin.Fields.Count - 4).Value
                                End If

                                ' With EidosKin, a change of Kapod also flushes subtotals. The 255
                                ' sentinel skips the flush before the first Kapod has been seen.
                                If EidosKin And Ypoy1 <> Kin.Fields(Kin.Fields.Count - 4).Value Then
                                    Z1 = 0
                                    If Ypoy1 <> 255 Then PrtYpoSums_MisthKat(Prt, Kin, Kod, Aorar1,
                                                                         YpoSums, I1, AsfHm, Synola,
                                                                         Etos, Mon1, Mon2, Mon, Taxin)
                                    Ypoy1 = Kin.Fields(Kin.Fields.Count - 4).Value
                                End If

                                Prtkin.Ccode = Kin.Fields(0).Value
                                Prtkin.Ecode = Kin.Fields(1).Value

                                Prtkin.Ketos = Kin.Fields(Kin.Fields.Count - 6).Value
                                Prtkin.Kmonth = Kin.Fields(Kin.Fields.Count - 5).Value
                                Prtkin.Kapod = Kin.Fields(Kin.Fields.Count - 4).Value
                                ' The Taxin > 1 branch loads with different flag values from the
                                ' plain branch further down.
                                Lbprog.LoadKinKin(Prtkin, False, False, True, False, False, False, False, False)
                                ' Sums must be calculated after the load and before
                                ' PrtOne_MisthKat prints from Prtkin.
                                Lbprog.CalcKinSums(Prtkin)

                                PrtOne_MisthKat(Prt, Prtkin, Kin, PrtOrar, AsfHm, Analysh, Synola,
                                       PrtParat, PrtNewLin, YpoSums, Z1, Orar, Mon, Etos, I1, X, Gdbr)

                            End If

                            Kin.MoveNext()
                        Loop Until Kin.EOF

                        ' This closes the last group of this code; without it, the final company's
                        ' subtotals for the code would be lost.
                        If P2 Then PrtYpoSums_MisthKat(Prt, Kin, Kod, Aorar1,
                                          YpoSums, I1, AsfHm, Synola,
                                          Etos, Mon1, Mon2, Mon, Taxin)

                        ' All break trackers are cleared so that the next code starts with its own
                        ' header and no carried-over group.
                        Apoy = ""
                        Aper = ""
                        Aorar1 = ""
                        MatchCod = ""
                        Ypoy1 = 255

                        Kod.MoveNext()
                    Loop Until Kod.EOF
                End If

                Kin.Close()

            End If

            Kod.Close() : Kod = Nothing

            Kin = Nothing

        Else
            ' In the plain path, every selected row is printed once, with no Codes grouping.
            Kin.Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)

            If Kin.RecordCount > 0 Then

                If Not RowsFnd Then
                    RowsFnd = True
                    Prt.MdiParent = Main
                    Prt.Show()
                    Prt.InitTitles("LbCompDt  ErgDt     KinDt     YpoDt     EpiDt     TamDt",
                                   "Εταιρεία  Εργ/μενος Κιν.Μισθ. Υποκ/μα    Επίδομα   Ταμείο")

                End If

                Lbprog.Duplex = DuplexPrt

                Kin.MoveFirst()

                Do
                    If Apoy <> Trim(Kin.Fields(0).Value) Or Apoy = "" Then
                        Z1 = 0
                        ' Company data for the year is loaded through Lbprog.LoadDtComp at each
                        ' company change, before anything for that company is printed.
                        Lbprog.LoadDtComp(Kin.Fields(0).Value, Etos)
                        If Apoy <> "" Then PrtYpoSums_MisthKat(Prt, Kin, Kod, Aorar1,
                                    YpoSums, I1, AsfHm, Synola,
                                    Etos, Mon1, Mon2, Mon, Taxin)
                        ' With Synola, the previous company's totals from YpoSums column 3 are
                        ' printed (I1 = 3 selects that column) and then zeroed, so each company
                        ' starts its totals from nothing.
                        If Apoy <> "" And Synola Then
                            Lin(0) = "ΣΥΝΟΛΑ ΕΤΑΙΡΕΙΑΣ"
                            I1 = 3
                            PrtSums_MisthKat(YpoSums, I1, AsfHm)
                            Prt.PutLine(Lin(0) & "3#   ", "")
                            For I = 0 To 15
                                YpoSums(I, 3) = 0
                            Next
                        End If
                        ' Reads as Apoy empty, or (Apoy set and Synola): the first company always
                        ' gets a header, and later companies get one only when totals are being
                        ' printed. The month is shown only when Mon1 and Mon2 differ, and the text
                        ' taken from Camt skips its first four characters.
                        If Apoy = "" Or Apoy <> "" And Synola Then
                            Lin(0) = Kin.Fields(Kin.Fields.Count - 2).Value &
                                New String(" ", 41 - Len(Kin.Fields(Kin.Fields.Count - 2).Value)) &
                                IIf(Mon1 <> Mon2,
                                        CStr(Etos) & "/" & CStr(Mon), "") &
                                " ΑΦΜ:" & Kin.Fields(Kin.Fields.Count - 8).Value &
                                " AM IKA:" & Mid(Kin.Fields(Kin.Fields.Count - 7).Value, 5, 20)
                            Prt.PutLine(Lin(0) & New String(" ", 183 - Len(Lin(0))) &
                                                "1^   ", Kin.Fields(0).Value)
                        End If
                        Apoy = Trim(Kin.Fields(0).Value)
                        Ypoy1 = Kin.Fields(Kin.Fields.Count - 4).Value
                        Aper = Trim(Kin.Fields(Kin.Fields.Count - 3).Value)
                        Aorar1 = Kin.Fields(Kin.Fields.Count - 1).Value
                    End If

                    If (Aper <> Trim(Kin.Fields(Kin.Fields.Count - 3).Value) Or Aper = "") And PerYpo Then
                        Z1 = 0
                        If Aper <> "" Then PrtYpoSums_MisthKat(Prt, Kin, Kod, Aorar1,
                            YpoSums, I1, AsfHm, Synola,
                            Etos, Mon1, Mon2, Mon, Taxin)
                        Aper = Trim(Kin.Fields(Kin.Fields.Count - 3).Value)
                        Aorar1 = Kin.Fields(Kin.Fields.Count - 1).Value
                        Ypoy1 = Kin.Fields(Kin.Fields.Count - 4).Value
                    End If

                    If EidosKin And Ypoy1 <> Kin.Fields(Kin.Fields.Count - 4).Value Then
                        Z1 = 0
                        If Ypoy1 <> 255 Then PrtYpoSums_MisthKat(Prt, Kin, Kod, Aorar1,
                           YpoSums, I1, AsfHm, Synola,
                           Etos, Mon1, Mon2, Mon, Taxin)
                        Ypoy1 = Kin.Fields(Kin.Fields.Count - 4).Value
                    End If

                    Prtkin.Ccode = Kin.Fields(0).Value
                    Prtkin.Ecode = Kin.Fields(1).Value

                    Prtkin.Ketos = Kin.Fields(Kin.Fields.Count - 6).Value
                    Prtkin.Kmonth = Kin.Fields(Kin.Fields.Count - 5).Value
                    Prtkin.Kapod = Kin.Fields(Kin.Fields.Count - 4).Value
                    Lbprog.LoadKinKin(Prtkin, False, True, True, True, False, False, False, False)
                    Lbprog.CalcKinSums(Prtkin)

                    PrtOne_MisthKat(Prt, Prtkin, Kin, PrtOrar, AsfHm, Analysh, Synola,
                                           PrtParat, PrtNewLin, YpoSums, Z1, Orar, Mon, Etos, I1, X, Gdbr)

                    Kin.MoveNext()
                Loop Until Kin.EOF

                ' This runs unconditionally because at least one row was printed, and it closes
                ' the last group.
                PrtYpoSums_MisthKat(Prt, Kin, Kod, Aorar1,
                           YpoSums, I1, AsfHm, Synola,
                           Etos, Mon1, Mon2, Mon, Taxin)

                ' The final company's totals are printed here, since no further company change
                ' will occur to trigger them.
                If Synola Then

                    Lin(0) = "ΣΥΝΟΛΑ ΕΤΑΙΡΕΙΑΣ"
                    I1 = 3
                    PrtSums_MisthKat(YpoSums, I1, AsfHm)
                    Prt.PutLine(Lin(0) & "3#   ", "")

                End If

            End If

            Kin.Close()

        End If
    End Sub
End Module
