' Prints a pay statement for a range of companies, sub-units, employees and months from one query
' over Kins joined with Ergaz and Company. Rows come sorted by company, sub-unit (Kypo), surname
' and employee code, and the loop reads one row ahead so it can tell when an employee or a
' company/sub-unit group ends. PosKath column 0 sums one employee's amounts and column 1 sums the
' group; Epid/EpidAxia merge allowances by code. Each line goes to the Lbprint window, and titles
' and layout are fixed only after the last line is written.
Imports ADODB

Partial Module LbEktyp

    '******************************************************
    'Τύπωση  Καταστασης Αποδοχων
    '******************************************************
    Public Sub PrtKatApod(ByVal Acomp As String, ByVal Ecomp As String, ByVal Mcomp As String, ByVal Aetos As Short, ByVal Eetos As Short,
                          ByVal Amonth As Byte, ByVal Emonth As Byte, ByVal Apod As Short, ByVal Aypo As String, ByVal Eypo As String, ByVal Mypo As String,
                          ByVal Aerg As String, ByVal Eerg As String, ByVal Merg As String)
        Dim LbPrn1 As New Lbprint
        Dim Erg1rs As New Recordset
        Dim Kin1rec As Lbprog.Kinrec, Pedits As String
        Dim PosKath(19, 1) As Integer, Epid(99, 1) As String, EpidAxia(99) As Integer
        Kin1rec.Initialize()
        Dim PedLine As Short, B As Boolean
        Dim Xron1 As String, SqlStr As String
        Dim KxrOld As String = "", KcompOld As String = ""
        Dim WrkYpo As String = "", WrkCapo As String = ""

        ' Ketos*100+Kmonth turns each period into one ordered number, so a range from month 11 to
        ' month 2 of the next year is still one contiguous range. Quotes in codes are doubled so
        ' they stay inside the SQL literals.
        SqlStr = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod,Kins.Kypo,Ergaz.Eepon,Ergaz.Eonoma," &
        "Cepon,(Select Yaddr From Ypo Where Ypo.Ccode=Kins.Ccode And Ypo.Ycode=Kins.Kypo) As Yaddr,Camt,CsynErg,EsynErg" &
        " From (Kins Inner Join Ergaz On Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode) Inner Join Company On Company.Ccode=Kins.Ccode" &
        " Where Kins.Ketos*100+Kins.Kmonth>=" & (CInt(Aetos) * 100 + Amonth) & " And Kins.Ketos*100+Kins.Kmonth<=" & (CInt(Eetos) * 100 + Emonth) &
        " And Kins.Ccode>='" & Replace(Trim(Acomp), "'", "''") & "' And Kins.Ccode<='" & Replace(Trim(Ecomp), "'", "''") & "'" &
        " And Kins.Kypo>='" & Replace(Trim(Aypo), "'", "''") & "' And Kins.Kypo<='" & Replace(Trim(Eypo), "'", "''") & "'" &
        " And Kins.Ecode>='" & Replace(Trim(Aerg), "'", "''") & "' And Kins.Ecode<='" & Replace(Trim(Eerg), "'", "''") & "'"
        ' An Apod of -1 selects every Kapod from 0 to 8; any other value selects that one Kapod
        ' only.
        If Apod <> -1 Then
            SqlStr = SqlStr & " And Kins.Kapod=" & Apod
        Else
            SqlStr = SqlStr & " And Kapod In (0,1,2,3,4,5,6,7,8)"
        End If
        ' A mask of all asterisks (ten for company and employee, four for Kypo) adds no LIKE
        ' filter. It is compared untrimmed, so a shorter mask of asterisks still adds one.
        If Mcomp <> New String("*", 10) Then SqlStr = SqlStr & " And Kins.Ccode Like '" & Replace(Trim(Mcomp), "'", "''") & "'"
        If Mypo <> New String("*", 4) Then SqlStr = SqlStr & " And Kins.Kypo Like '" & Replace(Trim(Mypo), "'", "''") & "'"
        If Merg <> New String("*", 10) Then SqlStr = SqlStr & " And Kins.Ecode Like '" & Replace(Trim(Merg), "'", "''") & "'"
        SqlStr = SqlStr & " Order By Kins.Ccode,Kins.Kypo,Ergaz.Eepon,Kins.Ecode"
        Erg1rs.Open(SqlStr, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
        If Erg1rs.RecordCount > 0 Then
            LbPrn1.MdiParent = Main
            LbPrn1.Show()
            LbPrn1.InitTitles("LbCompDt  ErgDt     YpoDt", "Εταιρεία  Εργ/μενος Υποκ/μα")
            Erg1rs.MoveFirst()
            Do
                ' A group starts when the company or Kypo changes. The first row always starts one
                ' because KcompOld and WrkYpo begin empty.
                If KcompOld <> Trim(Erg1rs("Ccode").Value) Or WrkYpo <> Trim(Erg1rs("Kypo").Value) Then
                    ' Company data is reloaded only on a company change, using the year of that
                    ' row.
                    If KcompOld <> Trim(Erg1rs("Ccode").Value) Then LoadDtComp(Erg1rs("Ccode").Value, Erg1rs("Ketos").Value)
                    'Μηδέν τον Πίνακα της ανα εταιρεία Κατάστασης
                    PedLine = 0
                    ' I, J, Lin, Wstr and PosEisf are not declared in this routine, so they are
                    ' shared at module level. PosKath has only 20 rows, hence the I <= 19 guard.
                    I = 0
                    Do While I <= 99
                        If I <= 19 Then PosKath(I, 0) = 0 : PosKath(I, 1) = 0
                        Epid(I, 0) = "" : Epid(I, 1) = "" : EpidAxia(I) = 0
                        I = I + 1
                    Loop
                    ' The company name is cut or padded to exactly 29 characters for the group
                    ' heading.
                    Lin(0) = Mid(Trim(Erg1rs("Cepon").Value), 1, 29)
                    If Len(Lin(0)) < 29 Then Lin(0) = Lin(0) & Space(29 - Len(Lin(0)))
                    LbPrn1.PutLine(Lin(0) & "1^   ", Erg1rs("Ccode").Value)
                End If
                With Kin1rec
                    .Ccode = Erg1rs("Ccode").Value
                    .Ecode = Erg1rs("Ecode").Value
                    .Ketos = Erg1rs("Ketos").Value
                    .Kmonth = Erg1rs("Kmonth").Value
                    .Kapod = Erg1rs("Kapod").Value
                    ' Fills the amount fields of Kin1rec for the key just set. The remaining
                    ' accumulation reads only those fields.
                    LoadKinKin(Kin1rec, False, False, True, False, False, False, False, False)
                    ' The employer contribution's reduction factor, reset for every row, and B, set
                    ' for a row inside the company's subsidised period.
                    CalcPosEisf(Kin1rec, PosEisf, B, Erg1rs("EsynErg").Value)
                    ' Column map of PosKath: 0 basic pay, 1–8 Kaxia(0..7), 9 Kaxia3, 10–13
                    ' Kaxia(8..11), 14–17 back pay, bonus, balance and gift advances, 18 employer
                    ' contributions, 19 total.
                    PosKath(0, 0) = PosKath(0, 0) + .Kmisthos
                    For I = 0 To 7
                        PosKath(I + 1, 0) = PosKath(I + 1, 0) + .Kaxia(I)
                    Next
                    PosKath(9, 0) = PosKath(9, 0) + .Kaxia3
                    For I = 8 To 11
                        PosKath(I + 2, 0) = PosKath(I + 2, 0) + .Kaxia(I)
                    Next
                    PosKath(14, 0) = PosKath(14, 0) + .Kanadrom
                    PosKath(15, 0) = PosKath(15, 0) + .Kprim
                    PosKath(16, 0) = PosKath(16, 0) + .Kisol
                    PosKath(17, 0) = PosKath(17, 0) + .KprosDoro
                    For I = 0 To 11
                        ' For each of 12 funds, the employer part is KergodAx(I,0), scaled by
                        ' PosEisf when TamSynErg holds and dropped when B is set. Then
                        ' KergodAx(I,1) is added and both KposAxia parts are subtracted. Example:
                        ' 1000*0.5 + 400 - 100 - 50 = 750. IIf evaluates every argument, so
                        ' TamSynErg runs even when B is set.
                        PosKath(18, 0) = PosKath(18, 0) + IIf(B = False, .KergodAx(I, 0) * IIf(TamSynErg(.KtamCod(I), .Ktameio(I), Erg1rs("Camt").Value, Erg1rs("CsynErg").Value), PosEisf, 1), 0) + .KergodAx(I, 1) - .KposAxia(I, 0) - .KposAxia(I, 1)
                    Next
                    ' Kmee is subtracted only when Itsmede is 0; KergodXart and KergodOga are
                    ' always added.
                    PosKath(18, 0) = PosKath(18, 0) - IIf(.Itsmede = 0, .Kmee(0) + .Kmee(1), 0) + .KergodXart + .KergodOga
                    For I = 0 To 29
                        PosKath(19, 0) = PosKath(19, 0) + .Ksposo(I, 0) + .Ksposo(I, 1)
                    Next
                    ' Each of the five allowances goes into the first slot holding the same code
                    ' or an empty code, so codes keep the order they first appear in and repeated
                    ' codes add up.
                    For I = 0 To 4
                        For J = 0 To 99
                            If Epid(J, 0) = Trim(.KepidCod(I)) Or Epid(J, 0) = "" Then
                                Epid(J, 0) = Trim(.KepidCod(I)) : Epid(J, 1) = Trim(.KepidLekt(I)) : EpidAxia(J) = EpidAxia(J) + .KepidAxia(I)
                                Exit For
                            End If
                        Next
                    Next
                    KcompOld = Trim(Erg1rs("Ccode").Value)
                    ' Concatenating with "" turns a Null Yaddr into an empty string.
                    WrkYpo = Trim(Erg1rs("Kypo").Value) : WrkCapo = Erg1rs("Yaddr").Value & ""
                    KxrOld = Trim(Erg1rs("Ecode").Value)
                    Pedits = Mid(Trim(Erg1rs("Eepon").Value) & " " & Trim(Erg1rs("Eonoma").Value), 1, 29)
                    ' Xron1 holds three 47-column segments: company; company and employee; company
                    ' and Kypo. Each code is padded to 10 characters.
                    Xron1 = Erg1rs("Ccode").Value & Space(47 - Len(Erg1rs("Ccode").Value)) & Erg1rs("Ccode").Value & Space(10 - Len(Erg1rs("Ccode").Value)) &
                    Erg1rs("Ecode").Value & Space(10 - Len(Erg1rs("Ecode").Value)) & Space(47 - Len(Erg1rs("Ccode").Value & Space(10 - Len(Erg1rs("Ccode").Value)) &
                    Erg1rs("Ecode").Value & Space(10 - Len(Erg1rs("Ecode").Value)))) & Erg1rs("Ccode").Value & Space(10 - Len(Erg1rs("Ccode").Value)) &
                    Erg1rs("Kypo").Value & Space(10 - Len(Erg1rs("Kypo").Value))
                    ' The row is advanced here, so the checks below compare the current totals
                    ' with the next row to find breaks.
                    Erg1rs.MoveNext()
                    If Not Erg1rs.EOF Then
                        If KxrOld <> Trim(Erg1rs("Ecode").Value) Or KcompOld <> Trim(Erg1rs("Ccode").Value) Then
                            ' Index 0 prints the employee's line from column 0 of PosKath.
                            PrtKatApodOne(PosKath, Epid, EpidAxia, 0, Pedits, PedLine, True)
                            'Σύγκριση Πίνακα της ανα εταιρεία Κατάστασης  με την Συνολική
                            For I = 0 To 99
                                ' Column 19 of the group total receives the employee's own column
                                ' 19 plus every merged allowance amount.
                                If I <= 19 Then PosKath(I, 1) = PosKath(I, 1) + PosKath(I, 0)
                                PosKath(19, 1) = PosKath(19, 1) + EpidAxia(I)
                            Next
                            'Γρόμαση Πίνακα της ανα εταιρεία Κατάστασης
                            If KcompOld = Trim(Erg1rs("Ccode").Value) And WrkYpo = Trim(Erg1rs("Kypo").Value) Then
                                LbPrn1.PutLine(Lin(0) & "3    ", Xron1) : LbPrn1.PutLine(Lin(1) & "3    ", Xron1)
                                For I = 1 To 99
                                    If Epid(I, 0) <> "" Then
                                        ' Allowance lines start at column 136 with the name padded
                                        ' to 21 characters. Amounts are in hundredths, so 123456
                                        ' prints as 1,234.56. A result longer than 10 characters,
                                        ' such as 1,234,567.89, prints as ten asterisks.
                                        Lin(0) = Space(136) & Trim(Epid(I, 1)) & Space(21 - Len(Trim(Epid(I, 1))))
                                        Wstr = Format(EpidAxia(I) / 100, "###,##0.00")
                                        If Len(Wstr) > 10 Then Wstr = New String("*", 10)
                                        Lin(0) = Lin(0) & Space(10 - Len(Wstr)) & Wstr & " " : Lin(0) = Lin(0) & Space(12)
                                        LbPrn1.PutLine(Lin(0) & "3    ", Xron1)
                                    End If
                                Next
                                ' Only column 0 is cleared, so the group totals in column 1 keep
                                ' growing.
                                For I = 0 To 99
                                    If I <= 19 Then PosKath(I, 0) = 0
                                    Epid(I, 0) = "" : Epid(I, 1) = "" : EpidAxia(I) = 0
                                Next
                            End If
                        End If
                        ' Closes the group. Lin(0) and Lin(1) are printed as they stand from
                        ' earlier steps, and allowance lines are listed from slot 1.
                        If KcompOld <> Trim(Erg1rs("Ccode").Value) Or WrkYpo <> Trim(Erg1rs("Kypo").Value) Then
                            LbPrn1.PutLine(Lin(0) & "3    ", Xron1)
                            If Epid(1, 0) <> "" Then
                                LbPrn1.PutLine(Lin(1) & "3    ", Xron1)
                                For I = 1 To 99
                                    If Epid(I, 0) <> "" Then
                                        Lin(0) = Space(136) & Trim(Epid(I, 1)) & Space(21 - Len(Trim(Epid(I, 1))))
                                        Wstr = Format(EpidAxia(I) / 100, "###,##0.00")
                                        If Len(Wstr) > 10 Then Wstr = New String("*", 10)
                                        Lin(0) = Lin(0) & Space(10 - Len(Wstr)) & Wstr & " " : Lin(0) = Lin(0) & Space(12)
                                        ' The last allowance line, where the next slot is empty or
                                        ' the slot is 99, gets the "3^" marker instead of "3".
                                        If I < 99 Then
                                            If Epid(I + 1, 0) <> "" Then
                                                LbPrn1.PutLine(Lin(0) & "3    ", Xron1)
                                            Else
                                                LbPrn1.PutLine(Lin(0) & "3^   ", Xron1)
                                            End If
                                        Else
                                            LbPrn1.PutLine(Lin(0) & "3^   ", Xron1)
                                        End If
                                    End If
                                Next
                            Else
                                LbPrn1.PutLine(Lin(1) & "3^   ", Xron1)
                            End If
                            ' Index 1 prints the group totals from column 1, labelled with the
                            ' sub-unit's Yaddr.
                            PrtKatApodOne(PosKath, Epid, EpidAxia, 1, WrkCapo, PedLine, False)
                            LbPrn1.PutLine(Lin(0) & "3    ", "")
                            ' Lines with an empty second argument, ending with the "3#" marker,
                            ' close the group. PosKath and Epid are cleared at the next group
                            ' start.
                            LbPrn1.PutLine(Lin(1) & "3#   ", "")
                        End If
                    Else
                        ' At the last row, the employee, the allowances and the group total are
                        ' printed in that order. The roll-up runs before the total so column 1
                        ' includes this employee, and the loop ends with Exit Do.
                        PrtKatApodOne(PosKath, Epid, EpidAxia, 0, Pedits, PedLine, True)
                        LbPrn1.PutLine(Lin(0) & "3    ", Xron1)
                        If Epid(1, 0) <> "" Then
                            LbPrn1.PutLine(Lin(1) & "3    ", Xron1)
                            For I = 1 To 99
                                If Epid(I, 0) <> "" Then
                                    Lin(0) = Space(136) & Trim(Epid(I, 1)) & Space(21 - Len(Trim(Epid(I, 1))))
                                    Wstr = Format(EpidAxia(I) / 100, "###,##0.00")
                                    If Len(Wstr) > 10 Then Wstr = New String("*", 10)
                                    Lin(0) = Lin(0) & Space(10 - Len(Wstr)) & Wstr & " " : Lin(0) = Lin(0) & Space(12)
                                    If I < 99 Then
                                        If Epid(I + 1, 0) <> "" Then
                                            LbPrn1.PutLine(Lin(0) & "3    ", Xron1)
                                        Else
                                            LbPrn1.PutLine(Lin(0) & "3^   ", Xron1)
                                        End If
                                    Else
                                        LbPrn1.PutLine(Lin(0) & "3^   ", Xron1)
                                    End If
                                End If
                            Next
                        Else
                            LbPrn1.PutLine(Lin(1) & "3^   ", Xron1)
                        End If
                        'Σύγκριση Πίνακα της ανα εταιρεία Κατάστασης  με την Συνολική
                        For I = 0 To 99
                            If I <= 19 Then PosKath(I, 1) = PosKath(I, 1) + PosKath(I, 0)
                            PosKath(19, 1) = PosKath(19, 1) + EpidAxia(I)
                        Next
                        PrtKatApodOne(PosKath, Epid, EpidAxia, 1, WrkCapo, PedLine, False)
                        LbPrn1.PutLine(Lin(0) & "3    ", "") : LbPrn1.PutLine(Lin(1) & "3    ", "") : Exit Do
                    End If
                End With
            Loop Until Erg1rs.EOF()
            Erg1rs.Close()
            ' Titles are set only after every line has been written, with the period printed as
            ' month/year.
            LbPrn1.FixTitles("Κατάσταση Αποδοχών (Από " & Amonth & "/" & Aetos & " Εως " & Emonth & "/" & Eetos & ")", 0, False)
            LbPrn1.FixTitles("Εταιρεία                     |", 1, True, 1)
            LbPrn1.FixTitles("                                   Βασ.Αποδ.  Υπερ/σία   Επ.Ωρες   Υπ.1,40   Υπ.1,60  Υπ.Παραν   Νυχτ/νη  Κυρ.Αργ.  Ν.Κ.Αργ.  Εργοδ/κές                                       Σύνολο ", 2, False)
            LbPrn1.FixTitles("A/A|Επώνυμο/Ονομα                |  Ασθένεια| Υπερωρία|  Υπ.Νυχτ| Υπ.Κ.Αργ| Υπ.Ν.Κ.Α| Αναδρ/κά|     Πριμ| Ισολ/μου| Πρ.δώρων|  Εισφορές|Επιδόματα           |      Αξία|     Κόστους|", 3, True, 0, 1)
            ' Sets up the printed layout and then shows the pages; the numeric arguments are
            ' passed as given.
            LbPrn1.Initprint(181, 4, 0, 0, True, True, False, "", "Example Company Ltd", "")
            LbPrn1.PictPages()
        Else
            Erg1rs.Close()
            ' When no row matches, message 18 is shown instead of a report.
            ErrMess(18, "", "", 0)
        End If
        Erg1rs = Nothing

    End Sub


End Module 'LbEktyp
