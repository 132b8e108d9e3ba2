' Builds a pay-and-cost report for each branch and cost centre from payroll rows, and queues it
' line by line on an LbPrint form. PrtKatApodCost walks three nested recordsets: the branches of
' one company, the cost-centre codes, and the payroll rows of the current branch for the chosen
' period. CalcOneKin_KatApodCost weights each payroll row by the employee's share in the current
' cost centre and adds it into Sums and the allowance tables. PrtKatApodOne turns one column of
' those totals into the two fixed-width lines kept in the shared Lin buffer. In Sums and Sums2,
' column 0 holds running employee amounts and column 1 holds higher-level totals, all as integers
' in hundredths.
Option Strict Off
Option Explicit On

Imports System.Math
Imports ADODB
Partial Module LbEktyp
    ''' <summary>
    ''' Fills Lin(0) with rows 0 to 8 and the contract allowances, and Lin(1) with rows 9 to 18, one
    ''' allowance label and the line total, all read from column Index of Sums. Column 0 adds the
    ''' first Epi entry and the EpiAx amounts; column 1 shows row 19 instead. The caller prints both
    ''' lines afterwards.
    ''' </summary>
    Private Sub PrtKatApodOne(ByRef Sums(,) As Integer, ByRef Epi(,) As String, ByRef EpiAx() As Integer, ByVal Index As Byte, ByVal Lekt As String, ByRef Aa As Short, ByVal PrtAa As Boolean)

        '-------------------------------------------------------------------------
        'Index:0:Kathew,1:Enish
        '-------------------------------------------------------------------------
        Dim Aact As String
        Dim Ax As Integer
        ' The counter Aa advances only when PrtAa is set, so subtotal lines keep a blank number
        ' column. It is right-aligned in three characters: 7 gives "  7", while 1234 is cut to
        ' "123".
        If PrtAa Then
            Aa = Aa + 1
            Aact = CStr(Aa)
            If Len(Aact) > 3 Then
                Aact = Mid(Aact, 1, 3)
            Else
                Aact = New String(" ", 3 - Len(Aact)) & Aact
            End If
        Else
            Aact = "   "
        End If
        ' Lekt is trimmed and cut to 30 characters so the column keeps its width.
        Lin(0) = Aact & " " & Mid(Trim(Lekt), 1, 30) & New String(" ", 30 - Len(Mid(Trim(Lekt), 1, 30)))

        'Mikta---------------------------------------------------------------------
        For I = 0 To 8
            ' Amounts are hundredths, so 123456 prints as 1,234.56 padded to its column. Row 0
            ' gets 10 characters and the other rows 9. A value too wide for its column is shown as
            ' stars, so the line never grows.
            If I = 0 Then
                Wstr = Format(Sums(I, Index) / 100, "###,##0.00")
                If Len(Wstr) > 10 Then Wstr = New String("*", 10)
                Lin(0) = Lin(0) & New String(" ", 10 - Len(Wstr)) & Wstr & " "
            Else
                Wstr = Format(Sums(I, Index) / 100, "##,##0.00")
                If Len(Wstr) > 9 Then Wstr = New String("*", 9)
                Lin(0) = Lin(0) & New String(" ", 9 - Len(Wstr)) & Wstr & " "
            End If
        Next

        'Synolo Epidomatwn Symbashs------------------------------------------------
        Lin(0) = Lin(0) & New String(" ", 11)

        ' Contract allowances (row 19) appear here only on employee lines. The 21-character label,
        ' the 10-character amount and a space add up to the same 32 characters as the blank
        ' filler, so later columns stay aligned.
        If Sums(19, 0) <> 0 And Index = 0 Then
            Lin(0) = Lin(0) & "Επιδόματα Σύμβασης   "
            Wstr = Format(Sums(19, 0) / 100, "###,##0.00")
            If Len(Wstr) > 10 Then Wstr = New String("*", 10)
            Lin(0) = Lin(0) & New String(" ", 10 - Len(Wstr)) & Wstr & " "
        Else
            Lin(0) = Lin(0) & New String(" ", 32)
        End If

        Lin(0) = Lin(0) & New String(" ", 12)
        '--------------------------------------------------------------------------
        Lin(1) = New String(" ", 34)
        '--------------------------------------------------------------------------
        For I = 9 To 18
            ' Rows 9 and 18 use the wider 10-character column; the header titles in PrtKatApodCost
            ' are laid out against these widths.
            If I = 9 Or I = 18 Then
                Wstr = Format(Sums(I, Index) / 100, "###,##0.00")
                If Len(Wstr) > 10 Then Wstr = New String("*", 10)
                Lin(1) = Lin(1) & New String(" ", 10 - Len(Wstr)) & Wstr & " "
            Else

                Wstr = Format(Sums(I, Index) / 100, "##,##0.00")
                If Len(Wstr) > 9 Then Wstr = New String("*", 9)
                Lin(1) = Lin(1) & New String(" ", 9 - Len(Wstr)) & Wstr & " "

            End If
        Next
        '--------------------------------------------------------------------------
        If Index = 1 Then

            ' Totals lines show row 19 in the allowance column with no label, using 21 spaces in
            ' the label's place.
            Lin(1) = Lin(1) & New String(" ", 21)
            Wstr = Format(Sums(19, 1) / 100, "###,##0.00")
            If Len(Wstr) > 10 Then Wstr = New String("*", 10)
            Lin(1) = Lin(1) & New String(" ", 10 - Len(Wstr)) & Wstr & " "

        Else

            ' Only allowance slot 0 is printed with its name and amount; the other slots still
            ' count in the line total below.
            If Epi(0, 0) <> "" Then

                Lin(1) = Lin(1) & Trim(Epi(0, 1)) & New String(" ", 21 - Len(Trim(Epi(0, 1))))

                Wstr = Format(EpiAx(0) / 100, "###,##0.00")
                If Len(Wstr) > 10 Then Wstr = New String("*", 10)
                Lin(1) = Lin(1) & New String(" ", 10 - Len(Wstr)) & Wstr & " "
            Else

                Lin(1) = Lin(1) & New String(" ", 32)

            End If
        End If
        '--------------------------------------------------------------------------
        Ax = 0
        ' The line total adds rows 0 to 19 of the chosen column. Employee lines also add every
        ' EpiAx slot, because those amounts are kept outside Sums. Lin(0) ends at 180 characters
        ' and Lin(1) at 181, which matches the 181 page width set in PrtKatApodCost.
        For I = 0 To 99
            If I <= 19 Then Ax = Ax + Sums(I, Index)
            If Index = 0 Then Ax = Ax + EpiAx(I)
        Next

        Wstr = Format(Ax / 100, "#,###,##0.00")
        If Len(Wstr) > 12 Then Wstr = New String("*", 12)
        Lin(1) = Lin(1) & New String(" ", 12 - Len(Wstr)) & Wstr & " "
        '--------------------------------------------------------------------------
    End Sub
	''' <summary>
	''' Report entry point. Filters are the company, a branch code range with an optional pattern, a
	''' year/month period, a payment kind (-1 means kinds 0 to 8), an employee range and pattern,
	''' and a cost-centre range and pattern. A pattern made only of asterisks (4 for branch and cost
	''' centre, 10 for employee) turns that pattern filter off. If no branch matches, only an error
	''' message is shown.
	''' </summary>
	Public Sub PrtKatApodCost(ByVal Acomp As String, ByVal Aetos As Short, ByVal Eetos As Short, ByVal Amonth As Byte, ByVal Emonth As Byte, ByVal Apod As Short, ByVal Aypo As String, ByVal Eypo As String, ByVal Mypo As String, ByVal Aerg As String, ByVal Eerg As String, ByVal Merg As String, ByVal Acst As String, ByVal Ecst As String, ByVal Mcst As String)
        '--------------------------------------------------------------------------------------------------------
        Dim LbPrint As New LbPrint
        Dim Rs1 As New Recordset
        Dim Rs2 As New Recordset
        Dim Rs3 As New Recordset
        ' Rslt(0) holds payroll rows, Rslt(1) cost-centre codes and Rslt(2) branches. The whole
        ' array goes to CalcOneKin_KatApodCost, which reads the current row of Rslt(0).
        Dim Rslt() As Recordset
        Dim Linprt As Lbprog.Kinrec
        ' Both arrays have 20 amount rows by two columns. Epi and EpiAx hold up to 100 distinct
        ' allowance codes, with their names and weighted amounts.
        Dim Sums(19, 1), Sums2(19, 1) As Integer
        Dim Epi(99, 1) As String, EpiAx(99) As Integer
        Linprt.Initialize()
        '--------------------------------------------------------------------------------------------------------
        Rslt = {Rs1, Rs2, Rs3}
        '--------------------------------------------------------------------------------------------------------
        Dim Xa As Short
        Dim Ypo, Aa As String
        Dim Sql As String
        '--------------------------------------------------------------------------------------------------------
        Sql = "Select Ycode,Yaddr,Cepon From Ypo Inner Join Company On Ypo.Ccode=Company.Ccode " & _
        "Where Ypo.Ccode='" & SqlStr(Acomp) & "' And Ycode>='" & SqlStr(Trim(Aypo)) & "' And Ycode<='" & SqlStr(Trim(Eypo)) & "'"

        If Mypo <> New String("*", 4) Then Sql = Sql & " And Ycode Like '" & SqlStr(Trim(Mypo)) & "'"

        Sql = Sql & " Order By Ycode"
        Rslt(2).Open(Sql, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
        '--------------------------------------------------------------------------------------------------------
        Dim Erg As String
        If Rslt(2).RecordCount > 0 Then
            LbPrint.MdiParent = Main
            LbPrint.Show()
            LbPrint.InitTitles("LbCompDt  ErgDt     YpoDt", "Εταιρεία  Εργ/μενος Υποκ/μα")
            Rslt(2).MoveFirst()
            ' The company's Cepon field, cut or padded to 29 characters, opens the report under
            ' the first branch code.
            Lin(0) = Mid(Trim(Rslt(2).Fields(2).Value), 1, 29)
            If Len(Lin(0)) < 29 Then Lin(0) = Lin(0) & New String(" ", 29 - Len(Lin(0)))
            LbPrint.PutLine(Lin(0) & "1^   ", Rslt(2).Fields(0).Value)
            Dim Pos As Short
            Do

                ' All totals and allowance slots are cleared at the start of each branch, so
                ' nothing carries over from the previous branch.
                Xa = 0
                '-----
                For I = 0 To 99
                    If I <= 19 Then
                        Sums2(I, 0) = 0
                        Sums2(I, 1) = 0
                        Sums(I, 0) = 0
                        Sums(I, 1) = 0
                    End If
                    Epi(I, 0) = ""
                    Epi(I, 1) = ""
                    EpiAx(I) = 0
                Next
                '-----
                Sql = "Select Ccode,Cline From Codes Where Left(Ccode,2)='05' And Ccode>='05" & SqlStr(Acst) & "' And ccode<='05" & SqlStr(Ecst) & "'"

                ' Cost-centre codes in Codes carry a "05" prefix, so both range bounds and the
                ' pattern get it too. The payroll rows refer to the last four characters of Ccode.
                If Mcst <> New String("*", 4) Then Sql = Sql & " And Ccode Like '05" & SqlStr(Trim(Mcst)) & "'"

                Sql = Sql & "Order By Ccode"
                Rslt(1).Open(Sql, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
                '-----
                If Rslt(1).RecordCount > 0 Then
                    Rslt(1).MoveFirst()
                    Do
                        Erg = ""
                        '-----
                        Sql = "Select " & _
                              "Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod,Kins.Kypo," & _
                              "Ergaz.Eepon,Ergaz.Eonoma,EcostCod,EcostPos1,EcostPos2,EcostPos3,EcostPos4 " & _
                              "From Kins Inner Join Ergaz On (Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode) " & _
                              "Where Kins.Ketos*100+Kins.Kmonth>=" & (CInt(Aetos) * 100 + Amonth) & " And Kins.Ketos*100+Kins.Kmonth<=" & (CInt(Eetos) * 100 + Emonth) & " And Kins.Ccode='" & SqlStr(Trim(Acomp)) & _
                              "' And Kins.Ecode>='" & SqlStr(Trim(Aerg)) & "' And Kins.Ecode<='" & SqlStr(Trim(Eerg)) & "' And Kins.Kypo='" & Rslt(2).Fields(0).Value & "'"

                        ' The period is compared as year*100+month, so month 12 of one year sorts
                        ' before month 1 of the next. An Apod of -1 admits payment kinds 0 to 8
                        ' instead of a single kind.
                        If Apod <> -1 Then
                            Sql = Sql & " And Kins.Kapod=" & Apod
                        Else
                            Sql = Sql & " And Kapod In (0,1,2,3,4,5,6,7,8)"
                        End If

                        ' Sorting by surname and then code keeps each employee's rows together,
                        ' which the change-of-employee check below relies on.
                        If Merg <> New String("*", 10) Then Sql = Sql & " And Kins.Ecode Like '" & SqlStr(Trim(Merg)) & "'"
                        Sql = Sql & " Order By Ergaz.Eepon,Kins.Ecode"
                        Rslt(0).Open(Sql, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
                        '-----
                        If Rslt(0).RecordCount > 0 Then
                            Do
                                ' EcostCod holds up to four 4-character cost-centre codes. Pos is
                                ' the slot matching the current cost centre, and fields 9 to 12
                                ' (EcostPos1 to EcostPos4) hold the matching share. Only the first
                                ' matching slot is used, and a row with no match adds nothing.
                                Pos = -1
                                For I = 0 To 3
                                    If Right(Rslt(1).Fields(0).Value, 4) = Mid(Rslt(0).Fields(8).Value, I * 4 + 1, 4) Then
                                        Pos = I
                                        Exit For
                                    End If
                                Next
                                '-----
                                If Pos <> -1 Then
                                    CalcOneKin_KatApodCost(Linprt, Rslt, Sums, Epi, EpiAx, Pos)
                                    Erg = Trim(Rslt(0).Fields(1).Value)
                                    Ypo = Mid(Trim(Rslt(0).Fields(6).Value) & " " & Trim(Rslt(0).Fields(7).Value), 1, 29)
                                    ' Here Aa is a fixed-width key built from the company,
                                    ' employee and branch codes, and it is passed on to
                                    ' PrtOne_KatApodCost with the totals.
                                    Aa = Rslt(0).Fields(0).Value & New String(" ", 47 - Len(Rslt(0).Fields(0).Value)) & Rslt(0).Fields(0).Value & New String(" ", 10 - Len(Rslt(0).Fields(0).Value)) & Rslt(0).Fields(1).Value & New String(" ", 10 - Len(Rslt(0).Fields(1).Value)) & New String(" ", 47 - Len(Rslt(0).Fields(0).Value & New String(" ", 10 - Len(Rslt(0).Fields(0).Value)) & Rslt(0).Fields(1).Value & New String(" ", 10 - Len(Rslt(0).Fields(1).Value)))) & Rslt(0).Fields(0).Value & New String(" ", 10 - Len(Rslt(0).Fields(0).Value)) & Rslt(0).Fields(5).Value & New String(" ", 10 - Len(Rslt(0).Fields(5).Value))
                                End If
                                Rslt(0).MoveNext()
                                '-----
                                If Not Rslt(0).EOF Then
                                    ' An employee is printed when the next row belongs to someone
                                    ' else, or when the rows run out, and only if row 0 of the
                                    ' running amounts is non-zero.
                                    If Erg <> Trim(Rslt(0).Fields(1).Value) And Sums(0, 0) <> 0 Then
                                        PrtOne_KatApodCost(LbPrint, Sums, Epi, EpiAx, Sums2, Aa, Ypo, Xa)
                                    End If
                                    '-----
                                Else
                                    If Sums(0, 0) <> 0 Then
                                        PrtOne_KatApodCost(LbPrint, Sums, Epi, EpiAx, Sums2, Aa, Ypo, Xa)
                                    End If
                                End If
                            Loop Until Rslt(0).EOF
                            ' In this file, column 1 of Sums2 and of Sums is written only through
                            ' PrtOne_KatApodCost. These checks therefore print the cost-centre
                            ' subtotal (labelled with Cline) and the branch total (labelled with
                            ' Yaddr) only when that routine has left a non-zero base amount.
                            ' Passing False keeps Xa unchanged, and Sums2 is cleared so each cost
                            ' centre starts from zero.
                            If Sums2(0, 1) <> 0 Then
                                PrtKatApodOne(Sums2, Epi, EpiAx, 1, Rslt(1).Fields(1).Value, Xa, False)
                                LbPrint.PutLine(New String(" ", 181) & "3^   ", "")
                                LbPrint.PutLine(Lin(0) & "3    ", "")
                                LbPrint.PutLine(Lin(1) & "3^   ", "")
                                For I = 0 To 19
                                    Sums2(I, 0) = 0
                                    Sums2(I, 1) = 0
                                Next
                            End If
                            '-----
                        End If
                        Rslt(0).Close()
                        '-----
                        Rslt(1).MoveNext()
                    Loop Until Rslt(1).EOF
                    ' Branch total, printed once after all cost centres of the branch.
                    If Sums(0, 1) <> 0 Then
                        PrtKatApodOne(Sums, Epi, EpiAx, 1, Rslt(2).Fields(1).Value, Xa, False)
                        LbPrint.PutLine(Lin(0) & "3    ", "")
                        LbPrint.PutLine(Lin(1) & "3#   ", "")
                    End If
                End If
                '-----
                Rslt(1).Close()
                Rslt(2).MoveNext()
            Loop Until Rslt(2).EOF
            Rslt(2).Close()
            '------------------------------------------------------------------------------------------------------
            LbPrint.FixTitles("Κατάσταση Αποδοχών (Από " & Amonth & "/" & Aetos & " Εως " & Emonth & "/" & Eetos & ")", 0, False)
            ' Titles are set after all lines are queued; their column widths follow those built in
            ' PrtKatApodOne.
            LbPrint.FixTitles("Εταιρεία                     |", 1, True, 1)
            LbPrint.FixTitles("                                   Βασ.Αποδ.  Υπερ/σία   Επ.Ωρες   Υπ.1,40   Υπ.1,60 Υπ.Παραν.   Νυχτ/νη  Κυρ.Αργ.  Ν.Κ.Αργ.  Εργοδ/κές                                       Σύνολο ", 2, False)
            LbPrint.FixTitles("A/A|Επώνυμο/Ονομα                |  Ασθένεια| Υπερωρία|  Υπ.Νυχτ| Υπ.Κ.Αργ| Υπ.Ν.Κ.Α| Αναδρ/κά|     Πριμ| Ισολ/μου| Πρ.δώρων|  Εισφορές|Επιδόματα           |      Αξία|     Κόστους|", 3, True, 0, 1)
            ' The 181 is the line width, equal to the longest line built by PrtKatApodOne.
            LbPrint.Initprint(181, 4, 0, 0, True, True, False, "", "Example Co", "")
            LbPrint.PictPages()
        Else
            ' The branch recordset is closed on this path too, before the message is shown.
            Rslt(2).Close()
            ErrMess(18, "", "", 0)
        End If
        '------------------------------------------------------------------------------------------------------
    End Sub
	''' <summary>
	''' Adds one payroll row into column 0 of Sums and into Epi/EpiAx, weighted by the employee's
	''' share in the current cost centre. The key fields come from the current row of Rslt(0), and
	''' Lbprog.LoadKinKin loads the rest. The share field divided by 10000 is the multiplier, so a
	''' share of 2500 adds a quarter: a base pay of 100000 adds 25000. Each product becomes an
	''' Integer as it is added, so rounding happens per row and per item.
	''' </summary>
	Private Sub CalcOneKin_KatApodCost(ByRef PrtKin As Lbprog.Kinrec, ByRef Rslt() As Recordset, ByRef Sums(,) As Integer, ByRef Epi(,) As String, ByRef EpiAx() As Integer, ByVal Pos As Short)

		PrtKin.Ccode = Rslt(0).Fields(0).Value
		PrtKin.Ecode = Rslt(0).Fields(1).Value
		PrtKin.Ketos = Rslt(0).Fields(2).Value
		PrtKin.Kmonth = Rslt(0).Fields(3).Value
		PrtKin.Kapod = Rslt(0).Fields(4).Value
		'-----
		Lbprog.LoadKinKin(PrtKin, False, False, True, False, False, False, False, False)
		'-----
		Sums(0, 0) = Sums(0, 0) + PrtKin.Kmisthos * (Rslt(0).Fields(9 + Pos).Value / 10000)
		' Row layout: 0 is base pay, 1 to 8 are Kaxia(0..7), 9 is Kaxia3, 10 to 13 are
		' Kaxia(8..11), and 14 to 17 are Kanadrom, Kprim, Kisol and KprosDoro.
		For I = 0 To 7
			Sums(I + 1, 0) = Sums(I + 1, 0) + PrtKin.Kaxia((I)) * (Rslt(0).Fields(9 + Pos).Value / 10000)
		Next 
		Sums(9, 0) = Sums(9, 0) + PrtKin.Kaxia3 * (Rslt(0).Fields(9 + Pos).Value / 10000)
		For I = 8 To 11
			Sums(I + 2, 0) = Sums(I + 2, 0) + PrtKin.Kaxia((I)) * (Rslt(0).Fields(9 + Pos).Value / 10000)
		Next 
		Sums(14, 0) = Sums(14, 0) + PrtKin.Kanadrom * (Rslt(0).Fields(9 + Pos).Value / 10000)
		Sums(15, 0) = Sums(15, 0) + PrtKin.Kprim * (Rslt(0).Fields(9 + Pos).Value / 10000)
		Sums(16, 0) = Sums(16, 0) + PrtKin.Kisol * (Rslt(0).Fields(9 + Pos).Value / 10000)
		Sums(17, 0) = Sums(17, 0) + PrtKin.KprosDoro * (Rslt(0).Fields(9 + Pos).Value / 10000)
		'-----
		For I = 0 To 11
			' Row 18 adds, over all 12 entries, both KergodAx columns minus both KposAxia columns.
			Sums(18, 0) = Sums(18, 0) + (PrtKin.KergodAx(I, 0) + PrtKin.KergodAx(I, 1) - PrtKin.KposAxia(I, 0) - PrtKin.KposAxia(I, 1)) * (Rslt(0).Fields(9 + Pos).Value / 10000)
		Next 
		' Kmee(0)+Kmee(1) is then subtracted only when Itsmede is 0, and KergodXart plus KergodOga
		' is added, each weighted by the same share.
		Sums(18, 0) = Sums(18, 0) - IIf(PrtKin.Itsmede = 0, PrtKin.Kmee(0) + PrtKin.Kmee(1), 0) * (Rslt(0).Fields(9 + Pos).Value / 10000) + (PrtKin.KergodXart + PrtKin.KergodOga) * (Rslt(0).Fields(9 + Pos).Value / 10000)
		'-----
		For I = 0 To 29
			' Row 19 collects all 30 Ksposo pairs, which employee lines print as contract
			' allowances.
			Sums(19, 0) = Sums(19, 0) + (PrtKin.Ksposo(I, 0) + PrtKin.Ksposo(I, 1)) * (Rslt(0).Fields(9 + Pos).Value / 10000)
		Next 
		'-----
		For I = 0 To 4
			For J = 0 To 99
				' Each of the five allowance codes goes to the slot already holding that trimmed
				' code, or else to the first empty slot, so equal codes from different rows merge.
				' If all 100 slots hold other codes, the amount is not added.
				If Epi(J, 0) = Trim(PrtKin.KepidCod(I)) Or Epi(J, 0) = "" Then
					Epi(J, 0) = Trim(PrtKin.KepidCod(I))
					Epi(J, 1) = Trim(PrtKin.KepidLekt(I))
					EpiAx(J) = EpiAx(J) + PrtKin.KepidAxia(I) * (Rslt(0).Fields(9 + Pos).Value / 10000)
					Exit For
				End If
			Next 
		Next 
    End Sub
    ''' <summary>
    ''' Doubles each single quote so the value stays one SQL string literal: a'b becomes a''b.
    ''' </summary>
    Private Function SqlStr(ByVal Value As String) As String
        Return Replace(Value, "'", "''")
    End Function
End Module
