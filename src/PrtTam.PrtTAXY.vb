' Builds and prints a monthly insurance-contribution listing for each company from an ADODB
' recordset. PrtTAXY queries Kins joined with employee, company and branch data. It walks each
' record's twelve fund slots against the fund table and accumulates per-fund totals in Tsum.
' Records with nonzero contributions go to PrtOne_PrtTAXY, and PrtSums_PrtTAXY is called whenever
' the company, Kapod or (unless SumYpo is checked) the branch changes. The _PrtIKA helpers print a
' 190-column page header, a totals and per-category block, and the employer signature lines.
' ChgPage_PrtIKA starts a new page with that header once LinNo, the running line count shared by
' reference, reaches 60.
Imports ADODB

Partial Public Class PrtTam
    Inherits System.Windows.Forms.Form

#Region "sums"
#End Region

    ''' <summary>
    ''' Prints the page header: a centred title, three company lines and two column-heading lines,
    ''' each padded to 190 columns and followed by a five-character control suffix for Prt.PutLine.
    ''' Company fields are read by offset from the end of RstRslt's field list, so the caller's
    ''' query must end with those columns in a fixed order. Advances LinNo by 8 and leaves L at the
    ''' matched slot index, or at 10 if none matched.
    ''' </summary>
    Private Sub PrtComp_PrtIKA(ByRef RstRslt As Recordset, ByRef LinNo As Short, ByRef Month_Renamed As Byte, ByRef Prt As Lbprint, ByRef Oapod As Byte, ByRef L As Byte)

        '------------------------------------------
        '      Print the Company Header
        '------------------------------------------
        If PopSelected = 3 Then
            ' PopSelected 3 titles the sheet for sickness; any other selection uses FixApod(Oapod)
            ' as the title suffix.
            Lin = "Κατάσταση Ασφάλισης Προσωπικού " & Etos.Text & "/" & Month_Renamed & " Ασθενείας"
        Else
            Lin = "Κατάσταση Ασφάλισης Προσωπικού " & Etos.Text & "/" & Month_Renamed & " " & FixApod(Oapod)
        End If
        ' Centres the title: the Double from / is rounded to Integer, so a 45-character title
        ' gives 145/2 = 72.5, rounded to 72 leading spaces, and the next line pads the rest out to
        ' 190.
        Lin = New String(" ", (190 - Len(Lin)) / 2) & Lin
        Lin = Lin & New String(" ", 190 - Len(Lin))
        Prt.PutLine(Lin & "0^   ", "")
        Lin = "Επών.Επιχ.:" & RstRslt.Fields(RstRslt.Fields.Count - 7).Value
        Lin = Lin & New String(" ", 52 - Len(Lin))
        Lin = Lin & "Είδος Επιχ.:" & Microsoft.VisualBasic.Left(RstRslt.Fields(RstRslt.Fields.Count - 6).Value, 38)
        Lin = Lin & New String(" ", 102 - Len(Lin))
        ' With SumYpo unchecked the phone comes from column Count-8, otherwise from Count-12;
        ' address and city below switch between column pairs the same way.
        Lin = Lin & "Τηλ.:" & IIf(SumYpo.CheckState = CheckState.Unchecked, RstRslt.Fields(RstRslt.Fields.Count - 8).Value, _
                                    RstRslt.Fields(RstRslt.Fields.Count - 12).Value)
        Lin = Lin & New String(" ", 122 - Len(Lin))
        L = 0
        ' The last field holds up to ten 24-character slots, each a 4-character code followed by a
        ' 20-character number; the first slot whose code equals EidTam.Text supplies the number,
        ' e.g. slot L=1 is read at positions 25 and 29. If no slot matches, nothing is appended.
        Do
            If EidTam.Text = Mid(RstRslt.Fields(RstRslt.Fields.Count - 1).Value, L * 24 + 1, 4) Then
                Lin = Lin & "Αρ.Μητρ.Εργ.:" & Mid(RstRslt.Fields(RstRslt.Fields.Count - 1).Value, L * 24 + 5, 20)
                Exit Do
            End If
            L = L + 1
        Loop Until L = 10
        Lin = Lin & New String(" ", 190 - Len(Lin))
        Prt.PutLine(Lin & "0    ", "")
        Lin = "Υπεύθυνος :" & Trim(RstRslt.Fields(RstRslt.Fields.Count - 5).Value) & " " & _
              Microsoft.VisualBasic.Left(RstRslt.Fields(RstRslt.Fields.Count - 4).Value, 10)
        Lin = Lin & New String(" ", 52 - Len(Lin))
        Lin = Lin & "Διεύθυνση  :" & IIf(SumYpo.CheckState = CheckState.Unchecked, RstRslt.Fields(RstRslt.Fields.Count - 10).Value, _
                                        RstRslt.Fields(RstRslt.Fields.Count - 14).Value)
        Lin = Lin & New String(" ", 102 - Len(Lin))
        Lin = Lin & "Πόλη:" & IIf(SumYpo.CheckState = CheckState.Unchecked, RstRslt.Fields(RstRslt.Fields.Count - 9).Value, _
                                  RstRslt.Fields(RstRslt.Fields.Count - 13).Value)
        Lin = Lin & New String(" ", 122 - Len(Lin))
        Lin = Lin & "        Εδρα:" & RstRslt.Fields(RstRslt.Fields.Count - 3).Value
        Lin = Lin & New String(" ", 190 - Len(Lin))
        Prt.PutLine(Lin & "0    ", "")
        Lin = New String(" ", 52)
        Lin = Lin & "T.Π.T.E IKA:" & RstRslt.Fields(RstRslt.Fields.Count - 15).Value
        Lin = Lin & New String(" ", 102 - Len(Lin))
        Lin = Lin & "A.Φ.M.:" & RstRslt.Fields(RstRslt.Fields.Count - 2).Value
        Lin = Lin & New String(" ", 190 - Len(Lin))
        Prt.PutLine(Lin & "0    ", "")
        Lin = "               Σ τ ο ι χ ε ί α     Ε ρ γ α ζ ό μ ε ν ο υ                            Ημέρες   " & _
              "Α   π   ο   δ   ο   χ   έ   ς    Αποδοχές   Ε ι σ φ ο ρ έ ς              Επιδοτ.          Κατ.  "
        Prt.PutLine(Lin & "0    ", "")
        Lin = "A/A  Α.Μ.            Επώνυμο                   Ονομα           Ειδικότητα           Εργασ.    " & _
              "Βασικές     Λοιπές     Σύνολο    Α.Π.Δ.  Ασφάλ/νου     Σύνολο  Ε.Ε.Ε.   Εισφορ.Καταβ/τεo Ασφαλ."
        Prt.PutLine(Lin & "0^   ", "")
        ' ChgPage_PrtIKA's 60-line page budget counts this header as 8 lines.
        LinNo = LinNo + 8

    End Sub
    ''' <summary>
    ''' Prints the column totals, then one line for each nonzero category total followed by their
    ''' grand total, then the employer signature block, and finally zeroes Tsum, Tnum and Sums(0..8)
    ''' for the next group. Amounts are integers in hundredths divided by 100 for display; a value
    ''' too wide for its column prints as asterisks of that width.
    ''' </summary>
    Private Sub PrtSums_PrtIKA(ByRef RstRslt As Recordset, ByRef LinNo As Short, ByRef Sums() As Integer, ByRef Tcod() As String, ByRef Tpers() As String, ByRef Tnum() As Byte, ByRef Tsum() As Integer, ByRef Snum As Integer, ByRef Prt As Lbprint, ByRef K As Byte, ByRef Month_Renamed As Byte, ByRef Oapod As Byte, ByRef L As Byte)

        '-------------------------------------------
        '           Print Column Sums
        '-------------------------------------------
        If LinNo >= 56 Then       'must be < 60
            ' Forcing LinNo to 60 makes ChgPage_PrtIKA start a new page, so the totals block is
            ' never begun within the last few lines of a page.
            LinNo = 60                                 'yp.sums den vriskontai epi selidas!
            Call ChgPage_PrtIKA(LinNo, Prt, RstRslt, Month_Renamed, Oapod, L)
        End If
        Prt.PutLine(New String(" ", 190) & "0^   ", "")
        Lin = New String(" ", 84)
        ' Sums(0) is a day count with no decimals; the others are amounts, e.g. Sums(1)=123456
        ' prints as 1,234.56 right-aligned in 10 columns.
        Wstr = Format(Sums(0), "##0")
        If Len(Wstr) > 6 Then Wstr = New String("*", 6)
        Wstr = New String(" ", 6 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & New String(" ", 12)
        Wstr = Format(Sums(1) / 100, "##,##0.00")
        If Len(Wstr) > 10 Then Wstr = New String("*", 10)
        Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "
        Wstr = Format(Sums(2) / 100, "##,##0.00")
        If Len(Wstr) > 10 Then Wstr = New String("*", 10)
        Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "
        Wstr = Format(Sums(3) / 100, "##,##0.00")
        If Len(Wstr) > 10 Then Wstr = New String("*", 10)
        Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "
        Wstr = Format(Sums(4) / 100, "##,##0.00")
        If Len(Wstr) > 9 Then Wstr = New String("*", 9)
        Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "
        Wstr = Format(Sums(5) / 100, "##,##0.00")
        If Len(Wstr) > 10 Then Wstr = New String("*", 10)
        Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "
        Wstr = Format(Sums(6) / 100, "####0.00")
        If Len(Wstr) > 7 Then Wstr = New String("*", 7)
        Wstr = New String(" ", 7 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "
        Wstr = Format(Sums(7) / 100, "####0.00")
        If Len(Wstr) > 8 Then Wstr = New String("*", 8)
        Wstr = New String(" ", 8 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "
        Wstr = Format(Sums(8) / 100, "##,##0.00")
        If Len(Wstr) > 9 Then Wstr = New String("*", 9)
        Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr
        Lin = Lin & New String(" ", 190 - Len(Lin))
        Prt.PutLine(Lin & "1^   ", "")
        LinNo = LinNo + 4

        '-------------------------------------------
        '           Print Sums Per Cathegory
        '-------------------------------------------
        Call ChgPage_PrtIKA(LinNo, Prt, RstRslt, Month_Renamed, Oapod, L)
        Prt.PutLine(New String(" ", 190) & "0    ", "")
        Prt.PutLine("Σύνολα ανα Κατηγορία" & New String(" ", 177) & "0^   ", "")
        LinNo = LinNo + 3
        Call ChgPage_PrtIKA(LinNo, Prt, RstRslt, Month_Renamed, Oapod, L)
        Snum = 0
        K = 0
        Do
            ' The Integer is used as a condition, so categories whose total is zero are skipped.
            If Tsum(K) Then
                Lin = New String(" ", 4 - Len(CStr(Tnum(K)))) & Tnum(K) & New String(" ", 12)
                Lin = Lin & Tpers(K) & New String(" ", 31 - Len(Tpers(K)))
                Wstr = Format(Tsum(K) / 100, "##,##0.00")
                If Len(Wstr) > 10 Then Wstr = New String("*", 10)
                Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
                Lin = Lin & Wstr
                Lin = Lin & New String(" ", 190 - Len(Lin))
                ' The second argument is a key string: the company code padded to 47, then 94
                ' spaces, then either the company code plus branch (Fields(5)) when SumYpo is
                ' unchecked or 47 spaces, and finally the category code Tcod(K).
                Prt.PutLine(Lin & "0    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & New String(" ", 47) & New String(" ", 47) & IIf(SumYpo.CheckState = CheckState.Unchecked, RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(5).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(5).Value)), New String(" ", 47)) & Tcod(K))
                Snum = Snum + Tsum(K)
                LinNo = LinNo + 1

                ' Checked after every category line so a long list continues on a new page under a
                ' fresh header.
                Call ChgPage_PrtIKA(LinNo, Prt, RstRslt, Month_Renamed, Oapod, L)
            End If

            K = K + 1
        Loop Until K = 200
        ' Grand total of the printed categories, shown only when nonzero.
        If Snum <> 0 Then
            Lin = New String(" ", 47)
            Wstr = Format(Snum / 100, "##,##0.00")
            If Len(Wstr) > 10 Then Wstr = New String("*", 10)
            Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
            Lin = Lin & Wstr
            Lin = Lin & New String(" ", 190 - Len(Lin))
            Prt.PutLine(Lin & "0    ", "")
        End If
        ' Signature block at column 145; the date line ends with the year from Etos, and the last
        ' line carries the same 0# suffix that ChgPage_PrtIKA emits at a page break, after which
        ' LinNo restarts at 0.
        Prt.PutLine(New String(" ", 145) & ".........." & Val(Etos.Text) & New String(" ", 34) & "0    ", "")
        Prt.PutLine(New String(" ", 190) & "0    ", "")
        Prt.PutLine(New String(" ", 145) & "Ο ΕΡΓΟΔΟΤΗΣ" & New String(" ", 37) & "0    ", "")
        Prt.PutLine(New String(" ", 190) & "0    ", "")
        Prt.PutLine(New String(" ", 145) & "Υπογραφή/Σφραγίδα" & New String(" ", 31) & "0#   ", "")
        LinNo = 0
        K = 0
        ' Clears the accumulators so the next group starts from zero; Tsum and Tnum are cleared
        ' for indexes 0 to 199, Sums only for 0 to 8.
        Do
            Tsum(K) = 0 : Tnum(K) = 0
            If K <= 8 Then Sums(K) = 0
            K = K + 1
        Loop Until K = 200

    End Sub
    ''' <summary>
    ''' Once LinNo reaches 60, closes the page with a blank 0# line, resets LinNo and reprints the
    ''' header, which leaves LinNo at 8. Below 60 it does nothing, so callers may invoke it after
    ''' every line.
    ''' </summary>
    Private Sub ChgPage_PrtIKA(ByRef LinNo As Short, ByRef Prt As Lbprint, ByRef RstRslt As Recordset, ByRef Month_Renamed As Byte, ByRef Oapod As Byte, ByRef L As Byte)

        If LinNo >= 60 Then
            Prt.PutLine(New String(" ", 190) & "0#   ", "")
            LinNo = 0
            Call PrtComp_PrtIKA(RstRslt, LinNo, Month_Renamed, Prt, Oapod, L)
        End If

    End Sub

    ''' <summary>
    ''' Builds the monthly query, scans its records grouped by company, Kapod and optionally branch,
    ''' and drives PrtOne_PrtTAXY for each employee and PrtSums_PrtTAXY at each group end.
    ''' </summary>
    Private Sub PrtTAXY()

        Dim RstRslt As New Recordset
        Dim Prt As New Lbprint
        Dim Ckins As Kinrec
        Dim Header As Boolean
        ' Parallel fund tables indexed 0 to 99, handed to GetTameia before the scan; Tpers is
        ' matched against each record's fund codes, Tcod holds the category number assigned on
        ' first use and Tsum the running total in hundredths.
        Dim Tnum(99) As String
        Dim Tpers(99) As String
        Dim Tcod(99) As Byte
        Dim Tsum(99) As Integer
        Dim K As Byte
        Dim K1 As Byte
        Dim K2 As Short
        Dim LinNo As Short
        Dim K3 As Byte
        Dim L As Byte
        Dim KonIs As Integer
        Dim Sums(7) As Integer
        Dim Snum As Integer
        Dim TmpPays(3) As Integer

        Ckins.Initialize()
        Dim SavTe As String = ""
        Dim SavY As String = ""
        Dim SavT As String
        ' 255 lies outside the Kapod values the query allows (0, 1, 2, 3, 6, 8).
        Dim SavApod As Byte = 255
        LinNo = 0
        K = 0
        Header = False
        I = 0
        Do
            Sums(I) = 0
            I = I + 1
        Loop Until I = 8
        Call GetTameia(Tpers, Tnum, Tcod, Tsum)

        ' Select th kin Sql
        Sql = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod,Kins.Kypo," & _
              "Ergaz.Eepon,Ergaz.Eonoma,Ergaz.EariMhtr,Ergaz.EariMhtr1," & _
              "Company.Codos,Company.Cpolh,Company.Cthlef," & _
              "(Select Cline From Codes Where Ccode='01'+Ergaz.Eeidik) As Eidik," & _
              "Ypo.Yaddr,Ypo.Ycity,Ypo.Ythl,Company.Cepon,Company.CeidComp," & _
              "Company.Yepon,Company.Yonoma,Company.Cedra,Company.CafmTayf,Company.Camt" & _
              " From ((Kins" & _
              " Inner Join Ergaz On Ergaz.Ccode=Kins.Ccode And Ergaz.Ecode=Kins.Ecode)" & _
              " Inner Join Company On Company.Ccode=Kins.Ccode)" & _
              " Inner Join Ypo On Ypo.Ccode=Kins.Ccode And Ypo.Ycode=Kins.Kypo Where Kins.OthPrg=0 And Kins.Kapod " & _
              "In (0,1,2,3,6,8) And Kins.Ketos=" & Val(Etos.Text) & " And Kins.Kmonth=" & Val(Mon(0).Text)
        ' When SqlComp is empty, optional range and Like filters are added from C (company), Y
        ' (branch, only inside the company block) and E (employee), with single quotes doubled to
        ' keep the literals intact; a non-empty SqlComp is appended instead.
        If SqlComp = "" Then
            If Trim(C(0)) <> "" Or Trim(C(1)) <> "" Or Trim(C(2)) <> "" Then
                Sql = Sql & " And Kins.Ccode>='" & Replace(C(0), "'", "''") & "' And Kins.Ccode<='" & Replace(C(1), "'", "''") & "'"
                ' An all-asterisk pattern box means no Like filter is added.
                If Ccode(2).Text <> New String("*", 10) Then Sql = Sql & " And Kins.Ccode Like '" & Replace(C(2), "'", "''") & "'"
                If Trim(Y(0)) <> "" Or Trim(Y(1)) <> "" Or Trim(Y(2)) <> "" Then
                    Sql = Sql & " And Kins.Kypo>='" & Replace(Y(0), "'", "''") & "' And Kins.Kypo<='" & Replace(Y(1), "'", "''") & "'"
                    If Ycode(2).Text <> New String("*", 4) Then Sql = Sql & " And Kins.Kypo Like '" & Replace(Y(2), "'", "''") & "'"
                End If
            End If
            ' And binds tighter than Or, so the asterisk test qualifies only E(2); a non-blank
            ' E(0) or E(1) alone still adds the range.
            If Trim(E(0)) <> "" Or Trim(E(1)) <> "" Or Trim(E(2)) <> "" And E(2) <> New String("*", 10) Then
                Sql = Sql & " And Kins.Ecode>='" & Replace(E(0), "'", "''") & "' And Kins.Ecode<='" & Replace(E(1), "'", "''") & "'"
                If Ecode(2).Text <> New String("*", 10) Then Sql = Sql & " And Kins.Ecode Like '" & Replace(E(2), "'", "''") & "'"
            End If
        Else
            Sql = Sql & SqlComp
        End If
        ' Index 9 means all Kapod values; any other index filters on Kapod equal to that index.
        If Apod.SelectedIndex <> 9 Then Sql = Sql & " And Kapod=" & Apod.SelectedIndex
        ' The sort order matches the group-break test below: the branch column takes part in the
        ' order only when branches are printed separately.
        If SumYpo.CheckState = CheckState.Unchecked Then
            Sql = Sql & " Order By Kins.Ccode,Kins.Kapod,Kins.Kypo,Ergaz.Eepon"
        Else
            Sql = Sql & " Order By Kins.Ccode,Kins.Kapod," & "Ergaz.Eepon"
        End If
        ' Execute the kin Sql
        RstRslt.Open(Sql, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)

        ' The static cursor gives a usable RecordCount; with no rows the scan is skipped and
        ' Header stays False.
        If RstRslt.RecordCount > 0 Then
            RstRslt.MoveFirst()
            Do
                Ckins.Ccode = RstRslt.Fields(0).Value
                Ckins.Ecode = RstRslt.Fields(1).Value
                Ckins.Ketos = RstRslt.Fields(2).Value
                Ckins.Kmonth = RstRslt.Fields(3).Value
                Ckins.Kapod = RstRslt.Fields(4).Value
                LoadKinKin(Ckins, False, True, True, False, False, False, False, False)
                TmpPays(0) = 0 : TmpPays(1) = 0 : TmpPays(2) = 0 : TmpPays(3) = 0
                SavT = ""
                TamPos = 0
                I = 0
                ' Compares each of the record's 12 fund slots with each of the 100 fund-table
                ' entries; a slot counts only when its code is non-blank, equals the entry, and
                ' its four contribution amounts do not sum to zero.
                Do
                    K1 = 0
                    Do
                        If Ckins.KtamCod(I) = Tpers(K1) And Trim(Ckins.KtamCod(I)) <> "" And Ckins.KergazAx(I, 0) + Ckins.KergodAx(I, 0) + Ckins.KergazAx(I, 1) + Ckins.KergodAx(I, 1) <> 0 Then
                            ' For Kapod 1 to 3 or 8, a slot whose KallKin is zero has its Kconst
                            ' values cleared before they are used.
                            If (((RstRslt.Fields(4).Value >= 1 And RstRslt.Fields(4).Value <= 3) Or RstRslt.Fields(4).Value = 8) And Ckins.KallKin(I) = 0) Then
                                Ckins.Kconst(I, 0) = 0 : Ckins.Kconst(I, 1) = 0
                            End If
                            TamPos = I
                            ' Category numbers are given out in first-seen order through the
                            ' counter K: the first matching fund gets 1, the next new one 2, and
                            ' so on.
                            If Tcod(K1) = 0 Then
                                K = K + 1
                                Tcod(K1) = K
                            End If
                            ' SavT collects the category numbers of this employee's funds as text,
                            ' e.g. "13" for categories 1 and 3.
                            SavT = SavT & Tcod(K1)
                            TmpPays(0) = TmpPays(0) + Ckins.KergazAx(I, 0) + Ckins.KergazAx(I, 1)
                            TmpPays(1) = TmpPays(1) + Ckins.KergodAx(I, 0) + Ckins.KergodAx(I, 1)
                            ' TmpPays(0) and TmpPays(1) add up employee and employer amounts
                            ' across slots, but TmpPays(2) and TmpPays(3) keep only the Kconst
                            ' values of the last matched slot.
                            TmpPays(2) = Ckins.Kconst(I, 0)
                            TmpPays(3) = Ckins.Kconst(I, 1)
                            Tsum(K1) = Tsum(K1) + Ckins.KergazAx(I, 0) + Ckins.KergazAx(I, 1) + Ckins.KergodAx(I, 0) + Ckins.KergodAx(I, 1)
                        End If
                        K1 = K1 + 1
                    Loop Until K1 = 100
                    I = I + 1
                Loop Until I = 12

                ' The sum is used as a condition, so only records with a nonzero total are passed
                ' on for printing.
                If TmpPays(0) + TmpPays(1) + TmpPays(2) + TmpPays(3) Then Call PrtOne_PrtTAXY(Header, Prt, RstRslt, Ckins, SavApod, SavY, SavTe, K2, KonIs, Sums, Snum, K3, TmpPays, SavT, LinNo, L)

                RstRslt.MoveNext()
                ' Looks at the next record: a change of company, Kapod, or branch (the last only
                ' when SumYpo is unchecked) compared with SavTe, SavApod and SavY closes the
                ' current group with PrtSums_PrtTAXY.
                If Not RstRslt.EOF Then
                    If SavApod <> RstRslt.Fields(4).Value Or _
                       (SavY <> RstRslt.Fields(5).Value And SumYpo.CheckState = CheckState.Unchecked) Or _
                       SavTe <> RstRslt.Fields(0).Value Then
                        Call PrtSums_PrtTAXY(RstRslt, Prt, Sums, Snum, K3, LinNo, Tsum, Tcod, Tpers, Tnum, Ckins, L)
                    End If
                End If
            Loop Until RstRslt.EOF
            ' The loop ends at EOF; moving back to the last record lets the final PrtSums_PrtTAXY
            ' call read that group's fields.
            RstRslt.MoveLast()
            Call PrtSums_PrtTAXY(RstRslt, Prt, Sums, Snum, K3, LinNo, Tsum, Tcod, Tpers, Tnum, Ckins, L)
            ' Prt is finished and shown only when Header is set.
            If Header Then
                Prt.FixTitles(New String(" ", 148) & "|", 0, True)
                Prt.Initprint(149, 1, 0, 0, True, True, False, "", "", "")
                Prt.PictPages()
            End If
        End If
        ' Message 18 is shown whenever Header is still False after the scan, including when the
        ' query returned no rows.
        If Not Header Then Call ErrMess(18, "", "", 0)
        RstRslt.Close()
        RstRslt = Nothing

    End Sub

End Class
