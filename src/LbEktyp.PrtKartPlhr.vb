' Builds the on-screen payment statement for one year and month range, filtered by company,
' branch, employee and pay-type ranges. Unless SynMon is set, a popup first picks the full
' settlement or one of four advances. One SQL query joins pay records to employee and company
' data, and a single pass over its rows adds each record's amounts into 22-column arrays. Control
' breaks on company, pay type, branch, employee and two employee attributes pass those sums to the
' _KartPlhr print helpers. Titles and paging are set last; in SynMon mode the amounts are instead
' gathered per month into MonSum.
Option Strict Off
Option Explicit On

Partial Module LbEktyp
    ''' <summary>
    ''' The A/E/M triples are from-code, to-code and Like mask for company, branch and employee;
    ''' Apods is the pay-type list; PerEid, PerYpo, PerKat and PerKathg turn on extra grouping
    ''' levels.
    ''' </summary>
    Public Sub PrtKartPlhr(ByVal Acomp As String, ByVal Ecomp As String, ByVal Mcomp As String, ByVal Etos As Short, ByVal ApoMon As Byte, ByVal EosMon As Byte, ByVal Apods As String, ByVal Aypo As String, ByVal Eypo As String, ByVal Mypo As String, ByVal PerEid As Boolean, ByVal Aerg As String, ByVal Eerg As String, ByVal Merg As String, ByRef PerKat As Boolean, ByVal PerYpo As Boolean, ByVal PerKathg As Boolean, ByVal SynMon As Boolean)
        Dim PrtStr As String
        Dim Xcod1, Ycod1 As String, Gcod2 As String
        Dim PrtGrp As New Lbprint
        Dim Rs3 As New ADODB.Recordset
        ' ShSum holds the current record's running column totals; ErgSum and TotSum are only
        ' zeroed here and handed to the print helpers. Columns 0..21 line up with the report
        ' headings.
        Dim ShSum() As Integer
        Dim TotSum() As Integer 'Σύνολα
        Dim ErgSum() As Integer
        ' MonSum rows are months (Kmonth 1..12 maps to rows 0..11), used only when SynMon is set.
        Dim MonSum(,) As Integer
        Dim ShKinRec As Kinrec
        Dim Ecod, Kypo As Short
        Dim Xsl2 As String
        Dim Lcod0, Eknum As String
        Dim Ylcod1 As String

        ReDim MonSum(12, 21), ShSum(21), ErgSum(21), TotSum(21)
        ShKinRec.Initialize()
        ' When SynMon skips the dialog, PopSelected stays 1, so a monthly summary always uses
        ' settlement amounts.
        PopSelected = 1
        If Not SynMon Then
            PopStr = "Εξόφληση|Προκαταβολή 1|Προκαταβολή 2|Προκαταβολή 3|Προκαταβολή 4|Έξοδος|"
            LbPopUp.ShowDialog()
        End If
        ' PopSelected 6 is the Exit entry, the sixth item of PopStr.
        If PopSelected = 6 Then Exit Sub
        FixOria(Acomp, Ecomp, Mcomp, 10)
        FixOria(Aerg, Eerg, Merg, 10)
        FixOria(Aypo, Eypo, Mypo, 4)

        ' The blank and -1 starting keys make the first row count as a new group, which prints its
        ' heading.
        Xcod1 = "" : Ycod1 = "" : Lcod0 = "" : Ylcod1 = ""
        Ecod = -1 : Kypo = -1 : Gcod2 = "" : Eknum = ""

        PrtStr = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod,Kins.Kypo,"
        PrtStr = PrtStr & "Ergaz.Eepon,Ergaz.Eonoma,Cepon,"
        PrtStr = PrtStr & "(Select Yaddr From Ypo Where Ypo.Ccode=Kins.Ccode And Ypo.Ycode=Kins.Kypo) As Yaddr,"
        PrtStr = PrtStr & "Left(EcostCod,4),Ergaz.EypalOrom,Ergaz.Ekathg,(Select Cline From Codes Where Ccode='02' + Ekathg),"
        PrtStr = PrtStr & "Camt,CsynErg,EsynErg,Eafm"
        PrtStr = PrtStr & " From (Kins Inner Join Ergaz On Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode) "
        PrtStr = PrtStr & "Inner Join Company On Company.Ccode=Kins.Ccode "
        PrtStr = PrtStr & "Where Kins.Ketos=" & CStr(Etos)
        PrtStr = PrtStr & " And Kins.Kmonth>=" & CStr(ApoMon)
        PrtStr = PrtStr & " And Kins.Kmonth<=" & CStr(EosMon)
        PrtStr = PrtStr & " And Kins.Ccode>='" & Replace(Trim$(Acomp), "'", "''") & "'"
        PrtStr = PrtStr & " And Kins.Ccode<='" & Replace(Trim$(Ecomp), "'", "''") & "'"
        PrtStr = PrtStr & " And Kins.Kypo>='" & Replace(Trim$(Aypo), "'", "''") & "'"
        PrtStr = PrtStr & " And Kins.Kypo<='" & Replace(Trim$(Eypo), "'", "''") & "'"
        PrtStr = PrtStr & " And Kins.Ecode>='" & Replace(Trim$(Aerg), "'", "''") & "'"
        PrtStr = PrtStr & " And Kins.Ecode<='" & Replace(Trim$(Eerg), "'", "''") & "'"
        ' Apods is added exactly as given, so it must already be a full parenthesised SQL list.
        PrtStr = PrtStr & " And Kins.Kapod In " & CStr(Apods)
        ' A mask of exactly ten asterisks (four for the branch) means no pattern filter on that
        ' code.
        If Mcomp <> New String("*", 10) Then PrtStr = PrtStr & " And Kins.Ccode Like '" & Replace(Trim$(Mcomp), "'", "''") & "'"
        If Merg <> New String("*", 10) Then PrtStr = PrtStr & " And Kins.Ecode Like '" & Replace(Trim$(Merg), "'", "''") & "'"
        If Mypo <> New String("*", 4) Then PrtStr = PrtStr & " And Kins.Kypo Like '" & Replace(Trim$(Mypo), "'", "''") & "'"
        ' Advances keep only records that have that advance. For example, PopSelected 3 (Advance
        ' 2) adds Kins.Kprokat2<>0.
        If PopSelected <> 1 Then PrtStr = PrtStr & " And Kins.Kprokat" & CStr(PopSelected - 1) & "<>0"
        ' The ORDER BY must match the break tests below: company, optional branch, then pay type
        ' either first (PerEid) or last, with the job-title or category field placed before
        ' surname when PerKat or PerKathg is set.
        If Not PerKat Then
            If Not PerKathg Then
                If PerEid Then
                    PrtStr = PrtStr & " Order By Kins.Ccode," & IIf(PerYpo, "Kins.Kypo,", "") & "Kins.Kapod,Ergaz.Eepon,Kins.Ecode"
                Else
                    PrtStr = PrtStr & " Order By Kins.Ccode," & IIf(PerYpo, "Kins.Kypo,", "") & "Ergaz.Eepon,Kins.Ecode,Kins.Kapod"
                End If
            Else
                If PerEid Then
                    PrtStr = PrtStr & " Order By Kins.Ccode," & IIf(PerYpo, "Kins.Kypo,", "") & "Kins.Kapod,Ergaz.Ekathg,Ergaz.Eepon,Kins.Ecode"
                Else
                    PrtStr = PrtStr & " Order By Kins.Ccode," & IIf(PerYpo, "Kins.Kypo,", "") & "Ergaz.Ekathg,Ergaz.Eepon,Kins.Ecode,Kins.Kapod"
                End If
            End If
        Else
            If PerEid Then
                PrtStr = PrtStr & " Order By Kins.Ccode," & IIf(PerYpo, "Kins.Kypo,", "") & "Kins.Kapod,Ergaz.EypalOrom,Ergaz.Eepon,Kins.Ecode"
            Else
                PrtStr = PrtStr & " Order By Kins.Ccode," & IIf(PerYpo, "Kins.Kypo,", "") & "Ergaz.EypalOrom,Ergaz.Eepon,Kins.Ecode,Kins.Kapod"
            End If
        End If

        ' A static, read-only cursor makes RecordCount return the real row count.
        Rs3.Open(PrtStr, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)

        If Rs3.RecordCount() > 0 Then
            PrtGrp.MdiParent = Main
            PrtGrp.Show()
            PrtGrp.InitTitles("LbCompDt  ErgDt     YpoDt     KinDt", "Εταιρεία  Εργ/μενος Υποκ/μα   Κιν.Μισθ.")
            Do
                ' A new header and zeroed sums start only when the company changes, or the pay
                ' type or branch changes and its grouping flag is set. Changes of employee,
                ' category or title alone do not reset them.
                If Xcod1 <> Trim$(Rs3.Fields(0).Value) Or (Ecod <> Rs3.Fields(4).Value And PerEid) Or (Ycod1 <> Trim$(Rs3.Fields(5).Value) And PerYpo) Then
                    ' Company data is reloaded only when the company code changes, for that row's
                    ' year.
                    If Xcod1 <> Trim$(Rs3.Fields(0).Value) Then Call LoadDtComp(Rs3.Fields(0).Value, Rs3.Fields(2).Value)
                    For I = 0 To 21
                        ShSum(I) = 0
                        TotSum(I) = 0
                        ErgSum(I) = 0
                    Next I
                    For I = 0 To 21
                        For J = 0 To 11
                            MonSum(J, I) = 0
                        Next J
                    Next I
                    ' Lin(0) is the company name (field 8), cut or padded to 29 characters, with
                    ' the pay-type text appended when grouping by it, then padded to 236
                    ' characters. It prefixes every later line of the group.
                    Lin(0) = Mid$(Trim$(Rs3.Fields(8).Value), 1, 29)
                    If Len(Lin(0)) < 29 Then Lin(0) = Lin(0) & New String(" ", 29 - Len(Lin(0)))
                    If PerEid Then Lin(0) = Lin(0) & " " & FixApod(Rs3.Fields(4).Value)
                    Lin(0) = Lin(0) & New String(" ", 236 - Len(Lin(0)))
                    PrtGrp.PutLine(Lin(0) & "1^   ", Rs3.Fields(0).Value)
                End If
                ' The key fields locate the pay record that LoadKinKin loads. CalcKinSums and
                ' CalcPosEisf then fill the derived amounts read below.
                ShKinRec.Ccode = Rs3.Fields(0).Value
                ShKinRec.Ecode = Rs3.Fields(1).Value
                ShKinRec.Ketos = Rs3.Fields(2).Value
                ShKinRec.Kmonth = Rs3.Fields(3).Value
                ShKinRec.Kapod = Rs3.Fields(4).Value
                LoadKinKin(ShKinRec, False, False, True, False, False, False, False, False)

                CalcKinSums(ShKinRec)
                ' The employer contribution's reduction factor and the subsidy window flag, as the
                ' accounting entry computes them; field 16 is EsynErg.
                Dim FlPos As Boolean
                CalcPosEisf(ShKinRec, PosEisf, FlPos, Rs3.Fields(16).Value)
                ' Settlement adds up every column. An advance (else branch) adds only the chosen
                ' advance amount into column 14.
                If PopSelected = 1 Then
                    ShSum(0) = ShSum(0) + ShKinRec.Khmeres
                    ShSum(2) = ShSum(2) + ShKinRec.KdtAsth(0) + ShKinRec.KdtAsth(1) + ShKinRec.KdtAsth(2) + ShKinRec.KdtAsth(3) + ShKinRec.KdtAsth(4) + ShKinRec.KdtAsth(5)
                    ShSum(5) = ShSum(5) + ShKinRec.Kmisthos + ShKinRec.Kaxia3
                    ShSum(6) = ShSum(6) + ShKinRec.Syper + ShKinRec.Sepid + ShKinRec.Kanadrom + ShKinRec.Kprim + ShKinRec.KprosDoro + ShKinRec.Kisol
                    ShSum(1) = ShSum(1) + ShKinRec.Sapod - ShKinRec.KepidT
                    Dim FlSynErg As Boolean

                    ' Each of the 12 fund slots with a code goes to one pair of columns.
                    ' Supplementary funds go to 8/17, fund 0001 to 7/16, and any other fund to
                    ' 9/18, with employee share first and employer share second.
                    For I = 0 To 11
                        If ShKinRec.KtamCod(I) <> "" Then
                            FlSynErg = TamSynErg(ShKinRec.KtamCod(I), ShKinRec.Ktameio(I), Rs3.Fields(14).Value, Rs3.Fields(15).Value)
                            If ShKinRec.KtamEpik(I) Then
                                ShSum(8) = ShSum(8) + ShKinRec.KergazAx(I, 0) + ShKinRec.KergazAx(I, 1)

                                ' Employer share is KergodAx(I,0) scaled by PosEisf when the fund
                                ' qualifies, plus KergodAx(I,1), minus both KposAxia parts. With
                                ' FlPos set, the first part is dropped entirely. For example, with
                                ' KergodAx 100 and 20, KposAxia 5 and 0, and no scaling, the share
                                ' is 115; with FlPos it is 15.
                                ShSum(17) = ShSum(17) + IIf(FlPos = False, ShKinRec.KergodAx(I, 0) * IIf(FlSynErg, PosEisf, 1), 0) + ShKinRec.KergodAx(I, 1) - ShKinRec.KposAxia(I, 0) - ShKinRec.KposAxia(I, 1)

                            Else
                                If ShKinRec.Ktameio(I) = "0001" Then
                                    ShSum(7) = ShSum(7) + (ShKinRec.KergazAx(I, 0) + ShKinRec.KergazAx(I, 1))
                                    ShSum(16) = ShSum(16) + IIf(FlPos = False, ShKinRec.KergodAx(I, 0) * IIf(FlSynErg, PosEisf, 1), 0) + ShKinRec.KergodAx(I, 1) - ShKinRec.KposAxia(I, 0) - ShKinRec.KposAxia(I, 1)
                                Else
                                    ShSum(9) = ShSum(9) + (ShKinRec.KergazAx(I, 0) + ShKinRec.KergazAx(I, 1))
                                    ShSum(18) = ShSum(18) + IIf(FlPos = False, ShKinRec.KergodAx(I, 0) * IIf(FlSynErg, PosEisf, 1), 0) + ShKinRec.KergodAx(I, 1) - ShKinRec.KposAxia(I, 0) - ShKinRec.KposAxia(I, 1)
                                End If
                            End If
                        End If
                    Next I
                    ' Keee always reduces column 7. Kmee goes to employee column 7 when Itsmede is
                    ' 1 and to employer column 16 when it is 0; any other value leaves both alone.
                    ShSum(7) = ShSum(7) - ShKinRec.Keee - IIf(ShKinRec.Itsmede = 1, ShKinRec.Kmee(0) + ShKinRec.Kmee(1), 0)
                    ShSum(16) = ShSum(16) - IIf(ShKinRec.Itsmede = 0, ShKinRec.Kmee(0) + ShKinRec.Kmee(1), 0)
                    ShSum(10) = ShSum(10) + ShKinRec.KergazXart
                    ShSum(11) = ShSum(11) + ShKinRec.KergazOga
                    ShSum(12) = ShSum(12) + ShKinRec.Kfmy(0) + ShKinRec.Kfmy(1)
                    ShSum(13) = ShSum(13) + ShKinRec.Kepidoma
                    ShSum(14) = ShSum(14) + ShKinRec.Kprokat(0) + ShKinRec.Kprokat(1) + ShKinRec.Kprokat(2) + ShKinRec.Kprokat(3)
                    ShSum(15) = ShSum(15) + ShKinRec.Kdaneio
                    ShSum(3) = ShSum(3) + ShKinRec.Splhr - ShKinRec.KepidT
                    ShSum(19) = ShSum(19) + ShKinRec.KergodXart
                    ShSum(20) = ShSum(20) + ShKinRec.KergodOga
                    ShSum(21) = ShSum(21) + ShKinRec.KeisfAll

                    ' Allowances of type 1 among the five slots come off gross (1), payable (3)
                    ' and other earnings (6).
                    For I = 0 To 4
                        If ShKinRec.KepEidos(I) = 1 Then
                            ShSum(1) = ShSum(1) - ShKinRec.KepidAxia(I)
                            ShSum(3) = ShSum(3) - ShKinRec.KepidAxia(I)
                            ShSum(6) = ShSum(6) - ShKinRec.KepidAxia(I)
                        End If
                    Next I
                    ' In monthly mode the record's totals move into its month row and ShSum is
                    ' cleared. The employee and group helpers are skipped in this mode, so nothing
                    ' is counted twice.
                    If SynMon Then
                        For I = 0 To 21
                            MonSum(Rs3.Fields(3).Value - 1, I) = MonSum(Rs3.Fields(3).Value - 1, I) + ShSum(I)
                            ShSum(I) = 0
                        Next I
                    End If
                Else
                    ' The array index is one below the column suffix, so Advance 1 (PopSelected 2)
                    ' reads Kprokat(0), which matches the Kprokat1 filter.
                    ShSum(14) = ShSum(14) + ShKinRec.Kprokat(PopSelected - 2)
                End If
                ' The current keys are saved before MoveNext so they can be compared with the next
                ' row's keys. Kypo holds EypalOrom (field 11) and Gcod2 holds Ekathg.
                Xcod1 = Trim$(Rs3.Fields(0).Value) : Lcod0 = Trim$(Rs3.Fields(1).Value) : Ycod1 = Trim$(Rs3.Fields(5).Value)
                Ylcod1 = Rs3.Fields(9).Value & ""
                Ecod = Rs3.Fields(4).Value : Kypo = Rs3.Fields(11).Value : Gcod2 = Rs3.Fields(12).Value
                ' A null category text keeps the previous Eknum.
                If Not IsDBNull(Rs3.Fields(13).Value) Then Eknum = Trim$(Rs3.Fields(13).Value)

                ' Xsl2 is taken from the last row of the group, so closing lines carry that row's
                ' key. It holds padded company, company+employee and company+branch segments, then
                ' year, two-digit month and pay type. For example, month 3 gives 03 and month 11
                ' gives 11. Codes must fit their 10- and 47-character widths.
                Xsl2 = Rs3.Fields(0).Value & New String(" ", 47 - Len(Rs3.Fields(0).Value)) & Rs3.Fields(0).Value & New String(" ", 10 - Len(Rs3.Fields(0).Value)) & Rs3.Fields(1).Value & New String(" ", 10 - Len(Rs3.Fields(1).Value)) & New String(" ", 47 - Len(Rs3.Fields(0).Value & New String(" ", 10 - Len(Rs3.Fields(0).Value)) & Rs3.Fields(1).Value & New String(" ", 10 - Len(Rs3.Fields(1).Value)))) & Rs3.Fields(0).Value & New String(" ", 10 - Len(Rs3.Fields(0).Value)) & Rs3.Fields(5).Value & New String(" ", 10 - Len(Rs3.Fields(5).Value)) & New String(" ", 47 - Len(Rs3.Fields(0).Value & New String(" ", 10 - Len(Rs3.Fields(0).Value)) & Rs3.Fields(5).Value & New String(" ", 10 - Len(Rs3.Fields(5).Value)))) & Rs3.Fields(0).Value & New String(" ", 10 - Len(Rs3.Fields(0).Value)) & Rs3.Fields(1).Value & New String(" ", 10 - Len(Rs3.Fields(1).Value)) & Rs3.Fields(2).Value & IIf(Rs3.Fields(3).Value <= 9, "0", "") & Rs3.Fields(3).Value & Rs3.Fields(4).Value
                Rs3.MoveNext()

                ' The outer test adds an employee change to the header keys and to the category
                ' and title keys. Any change there closes the employee line first.
                If Not Rs3.EOF Then
                    If Xcod1 <> Trim$(Rs3.Fields(0).Value) _
                    Or (Ecod <> Rs3.Fields(4).Value And PerEid) _
                    Or (Ycod1 <> Trim$(Rs3.Fields(5).Value) And PerYpo) _
                    Or (Lcod0 <> Trim$(Rs3.Fields(1).Value)) _
                    Or (Kypo <> Rs3.Fields(11).Value And PerKat) _
                    Or (Gcod2 <> Rs3.Fields(12).Value And PerKathg) Then
                        If Not SynMon Then PrtErg_KartPlhr(Rs3, ErgSum, ShSum, TotSum)
                        ' The same test without the employee key tells a group-level break apart
                        ' from a plain change of employee.
                        If Xcod1 <> Trim$(Rs3.Fields(0).Value) _
                        Or (Ecod <> Rs3.Fields(4).Value And PerEid) _
                        Or (Ycod1 <> Trim$(Rs3.Fields(5).Value) And PerYpo) _
                        Or (Kypo <> Rs3.Fields(11).Value And PerKat) _
                        Or (Gcod2 <> Rs3.Fields(12).Value And PerKathg) Then
                            If Not SynMon Then PrtGrp.PutLine(Lin(0) & "3^   ", Xsl2)
                            ' Category or title subtotals print whenever either flag is set, in
                            ' monthly mode as well.
                            If PerKat Or PerKathg Then
                                PrtKatSums_KartPlhr(ErgSum, Eknum, PerKat, Kypo)
                                PrtGrp.PutLine(Lin(0) & "3^   ", Xsl2)
                            End If

                            ' Company totals (or the monthly grid) print only at breaks that also
                            ' start a new header at the top of the loop, so the zeroing there
                            ' follows the totals.
                            If Xcod1 <> Trim$(Rs3.Fields(0).Value) _
                            Or (Ecod <> Rs3.Fields(4).Value And PerEid) _
                            Or (Ycod1 <> Trim$(Rs3.Fields(5).Value) And PerYpo) Then
                                If Not SynMon Then
                                    PrtSums_KartPlhr(TotSum, Ylcod1, PerYpo)
                                Else
                                    PrtSumsMon_KartPlhr(Rs3, PrtGrp, MonSum, Etos)
                                End If
                                If Not SynMon Then PrtGrp.PutLine(Lin(0) & "3#   ", "")
                            End If
                        Else
                            ' Only the employee changed, so just a plain separator line is
                            ' printed.
                            If Not SynMon Then PrtGrp.PutLine(Lin(0) & "3    ", Xsl2)
                        End If
                    End If
                Else
                    ' At end of data every level is closed unconditionally: employee, category or
                    ' title, and group totals.
                    If Not SynMon Then
                        PrtErg_KartPlhr(Rs3, ErgSum, ShSum, TotSum)
                        PrtGrp.PutLine(Lin(0) & "3^   ", Xsl2)
                    End If

                    If PerKat Or PerKathg Then
                        PrtKatSums_KartPlhr(ErgSum, Eknum, PerKat, Kypo)
                        PrtGrp.PutLine(Lin(0) & "3^   ", Xsl2)
                    End If
                    If Not SynMon Then
                        PrtSums_KartPlhr(TotSum, Ylcod1, PerYpo)
                    Else
                        PrtSumsMon_KartPlhr(Rs3, PrtGrp, MonSum, Etos)
                    End If
                    If Not SynMon Then PrtGrp.PutLine(Lin(0) & "3    ", "")
                    ' Exit Do leaves the loop here; Loop Until only ends it if EOF is reached some
                    ' other way.
                    Exit Do
                End If
            Loop Until Rs3.EOF
            Rs3.Close()
            ' Headings are set after all lines exist. The first shows year/from-month-to-month,
            ' for example 2023/1-3.
            PrtGrp.FixTitles("Κατάσταση Πληρωμών " & CStr(Etos) & "/" & CStr(ApoMon) & "-" & CStr(EosMon), 0)
            PrtGrp.FixTitles("Εταιρεία                     |Είδος Αποδοχών     |", 1, True, 1, 1)
            PrtGrp.FixTitles("                                                         Ημερ. Ημερ.     Α  Π  Ο  Δ  Ο  Χ  Ε  Σ    Κ  Ρ  Α  Τ  Η  Σ  Ε  Ι  Σ     Καθαρές           Εισφορά Επίδομα   Δάνειο              Εργ/κές Εισφορές  Συνολικό ", 2)
            PrtGrp.FixTitles("Επώνυμο/Ονομα               Κωδικός    Κ.Κ. Α.Φ.Μ.   |  Εργασ.|Ασθεν|  Βασικές|  Λοιπές|   Σύνολο|   Ι.Κ.Α.| Επ/ρικο|   Σύνολο| Αποδοχές|  Φ.Μ.Υ.|  Αλληλ.|Ασ/νείας| Προκ/λές| Πληρωτέο|   Ι.Κ.Α.|Επ/ρικο|   Κόστος|", 3, True, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1)
            PrtGrp.FixTitles("                                                                                                   Λοιπά                                                                                          Λοιπά             ", 4)
            PrtGrp.Initprint(213, 5, 3.8, 0, True, True, False, "", "Sample Payroll Ltd", "")

            PrtGrp.PictPages()
        Else
            Rs3.Close()
            ' No matching records: the report window is never shown and message 18 is raised
            ' instead.
            ErrMess(18, "", "", 0)
        End If
        Rs3 = Nothing
    End Sub
End Module
