' Builds two text reports from the MisCon database through ADODB recordsets and sends them to a
' new Lbprint window shown inside Main. PrtOrism lists one company's employees flagged with
' Eorism=1, with the dates from each one's latest ErgDates row. PrtMisthErg reads Kins rows for
' one company, year and month range, adds each employee's figures into month-by-category arrays,
' and hands them to the PrtErg0/PrtErg1/PrtSums helpers whenever the branch (Kypo) or employee
' changes. Both procedures follow the same order: InitTitles, PutLine for each line, FixTitles,
' Initprint, then PictPages. If the main query returns no rows, both show ErrMess(18) instead.
Imports ADODB
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Imports Norneto.Lbprint
Imports Norneto.Lbprog

Partial Module LbEktyp

    Sub PrtOrism(ByVal Ccode As String)
        Dim DP As New Lbprint

        Dim Rst As New ADODB.Recordset
        Dim Rst1 As New ADODB.Recordset
        Dim DbTbl(1) As ADODB.Recordset
        DbTbl = New ADODB.Recordset() {Rst, Rst1}

        Dim Obtn As String
        Dim Eev As Boolean

        ' Only employees with at least one ErgDates row whose Dapol year-month is on or after
        ' Sdate's are kept; Dapol is compared as text, so it must start with yyyyMM.
        Obtn = "Select Company.Cepon,Ergaz.Ecode,Ergaz.Eepon,Ergaz.Eonoma From Ergaz Inner Join Company On Ergaz.Ccode=Company.Ccode Where Ergaz.Ccode='" & Replace(Ccode, "'", "''") & "' And Eorism=1 " & _
               " And Exists (Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And Left(Dapol,6)>='" & Format(Sdate, "yyyyMM") & "') "

        ' An ErgSrt value outside 0–2 adds no Order By clause, so the row order is whatever the
        ' server returns.
        Select Case ErgSrt
            Case 0
                Obtn = Obtn & "Order By Eafm"
            Case 1
                Obtn = Obtn & "Order By Eepon"
            Case 2
                Obtn = Obtn & "Order By Ecode"
        End Select

        Eev = False
        DbTbl(0).Open(Obtn, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
        If DbTbl(0).RecordCount > 0 Then
            DP.MdiParent = Main
            DP.Show()
            DP.InitTitles("LbCompDt  ErgDt", "Εταιρεία  Εργ/μενος")


            DbTbl(0).MoveFirst()
            Do Until DbTbl(0).EOF
                ' Gets the ErgDates row with the greatest Dpros for this employee, which is taken
                ' to be the current hiring period.
                DbTbl(1).Open("Select Top 1 Dpros,Dapol From ErgDates Where Ccode='" & Replace(Ccode, "'", "''") & "' And Ecode='" & DbTbl(0).Fields(1).Value & "' Order By Dpros DESC", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
                If DbTbl(1).RecordCount > 0 Then

                    ' Eev makes the company line print only once, just before the first employee
                    ' who has a dates row; a company whose employees all lack dates prints nothing
                    ' but the closing line.
                    If Eev = False Then
                        DP.PutLine(DbTbl(0).Fields(0).Value & New String(" ", 70 - Len(DbTbl(0).Fields(0).Value)) & "1^   ", "")
                        Eev = True
                    End If

                    ' Dates stored as yyyyMMdd are rearranged to dd/MM/yyyy, e.g. "20230415"
                    ' becomes "15/04/2023", and blank dates become ten spaces so the columns stay
                    ' aligned; surname and first name are padded to 31 and 16 characters, so
                    ' values longer than that cannot be padded.
                    DP.PutLine(DbTbl(0).Fields(2).Value & New String(" ", 31 - Len(DbTbl(0).Fields(2).Value)) & DbTbl(0).Fields(3).Value & New String(" ", 16 - Len(DbTbl(0).Fields(3).Value)) & IIf(Trim(DbTbl(1).Fields(0).Value) = "", New String(" ", 10), (Mid(DbTbl(1).Fields(0).Value, 7, 2) & "/" & Mid(DbTbl(1).Fields(0).Value, 5, 2) & "/" & Mid(DbTbl(1).Fields(0).Value, 1, 4))) & " " & _
                     IIf(Trim(DbTbl(1).Fields(1).Value) = "", New String(" ", 10), (Mid(DbTbl(1).Fields(1).Value, 7, 2) & "/" & Mid(DbTbl(1).Fields(1).Value, 5, 2) & "/" & Mid(DbTbl(1).Fields(1).Value, 1, 4))) & "2    ", Ccode & New String(" ", 47 - Len(Ccode)) & Ccode & New String(" ", 10 - Len(Ccode)) & DbTbl(0).Fields(1).Value & New String(" ", 10 - Len(DbTbl(0).Fields(1).Value)))
                    DbTbl(1).Close()
                End If
                DbTbl(0).MoveNext()
                If DbTbl(0).EOF Then Exit Do
            Loop
            DbTbl(0).Close()
            ' The closing "2#" line is written after the loop, whether or not any employee line
            ' was printed.
            DP.PutLine(New String(" ", 70) & "2#   ", "")
            DP.FixTitles("Εργαζόμενοι Ορισμένου Εργου", 0, False)
            DP.FixTitles("Εταιρεία                                |", 1, True)
            DP.FixTitles("Επώνυμο                       |Ονομα          |Πρόσληψη  |Αποχώρηση |", 2, True)
            DP.Initprint(69, 3, 0, 0, True, True, False, "", "Contoso Ltd", "")
            DP.PictPages()
        Else
            ErrMess(18, "", "", 0)
        End If

        DbTbl(1) = Nothing
        DbTbl(0) = Nothing
    End Sub

    Sub PrtMisthErg(ByVal Comp As String, ByVal Etos As Short, ByVal ApoMon As Byte, ByVal EosMon As Byte, ByVal Aypo As String, ByVal Eypo As String, ByVal Mypo As String, ByVal ErgSql As String, ByVal PrtType As Byte)
        Dim DP As New Lbprint

        Dim Rst As New ADODB.Recordset
        Dim Kin As KinRec

        ' Sml is indexed by month (Kmonth-1, 0–11) and by one of 25 figure columns; Sml1 holds day
        ' totals per absence type Kapod 1–7 at index Kapod-1; Sml2 is passed only to
        ' PrtErg1_MisthErg and PrtSums_MisthErg.
        Dim Sml(11, 24) As Integer
        Dim Sml1(6) As Integer
        Dim Sml2(24) As Integer
        Dim Obtn, Ecod, YpoW As String
        Dim Pcod, Pname As String

        Kin.Initialize()

        ' When no branch limits are given at all, FixOria is asked to supply them before they go
        ' into the query.
        If Trim(Aypo & Eypo & Mypo) = "" Then
            FixOria(Aypo, Eypo, Mypo, 4)
        End If

        For I = 0 To 11
            For J = 0 To 24
                Sml(I, J) = 0
                If I = 0 Then
                    Sml2(I) = 0
                End If
            Next
            If I <= 6 Then Sml1(I) = 0
        Next

        Pcod = ""
        Ecod = ""
        YpoW = ""
        ' Kapod is limited to 0–8, and ErgSql, when not empty, is added to the Where clause as it
        ' stands.
        Obtn = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod,Kins.Kypo,Ergaz.Eepon,Ergaz.Eonoma," & _
                     "(Select Cepon From Company Where Company.Ccode=Kins.Ccode) As Cepon," & _
                        "(Select Yaddr From Ypo Where Ypo.Ccode=Kins.Ccode And Ypo.Ycode=Kins.Kypo) As Yaddr " & _
                            "From Kins Inner Join Ergaz" & _
                                " On (Kins.Ccode=Ergaz.Ccode And" & _
                                    " Kins.Ecode=Ergaz.Ecode) Where" & _
                                        " Kins.Ketos=" & Etos & " And" & _
                                            " Kins.Kmonth>=" & ApoMon & " And" & _
                                            " Kins.Kmonth<=" & EosMon & " And" & _
                                            " Kapod In (0,1,2,3,4,5,6,7,8)" & _
                                            " And Kins.Ccode='" & Replace(Trim(Comp), "'", "''") & "'" & _
                                            " And Kins.Kypo>='" & Replace(Trim(Aypo), "'", "''") & "'" & _
                                            " And Kins.Kypo<='" & Replace(Trim(Eypo), "'", "''") & IIf(ErgSql <> "", "' And " & ErgSql, "'")
        ' A Mypo of exactly four asterisks means no pattern filter; any other value is used in a
        ' Like test against Kypo.
        If Mypo <> New String("*", 4) Then
            Obtn = Obtn & " And Kins.Kypo Like '" & Replace(Trim(Mypo), "'", "''") & "'"
        End If
        ' The loop below needs this sort order, because it finds the end of an employee or branch
        ' group by comparing each row with the next.
        Obtn = Obtn & " Order By Kins.Ccode,Kins.Kypo,Kins.Ecode"

        Rst.Open(Obtn, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
        If Rst.RecordCount > 0 Then

            DP.MdiParent = Main
            DP.Show()
            DP.InitTitles("LbCompDt  ErgDt", "Εταιρεία  Εργ/μενος")

            If PrtType = 1 Then
                ' In the summary layout, a single company header is written, padded to 160, which
                ' is the width later given to Initprint.
                Lin(0) = Rst.Fields(8).Value & New String(" ", 160 - Len(Rst.Fields(8).Value))
                DP.PutLine(Lin(0) & "1^   ", Rst.Fields(0).Value)
            End If

            Do
                ' Pname is the second PutLine argument: Ccode padded to 47, then Ccode padded to
                ' 10 and Ecode padded to 10, then filler that makes that 20-character part up to
                ' 47, giving 94 characters when the codes fit.
                Pname = (Rst.Fields(0).Value) & New String(" ", 47 - Len(Rst.Fields(0).Value)) & Rst.Fields(0).Value & New String(" ", 10 - Len(Rst.Fields(0).Value)) & Rst.Fields(1).Value & New String(" ", 10 - Len(Rst.Fields(1).Value)) & New String(" ", 47 - Len(Rst.Fields(0).Value & New String(" ", 10 - Len(Rst.Fields(0).Value)) & Rst.Fields(1).Value & New String(" ", 10 - Len(Rst.Fields(1).Value))))

                ' Ecod and Pcod start empty, so in the detail layout the first row always prints a
                ' header; after that, a new header is printed on every change of employee or
                ' branch.
                If (Ecod <> Rst.Fields(1).Value Or Pcod <> Rst.Fields(5).Value) And PrtType = 0 Then
                    Lin(0) = Rst.Fields(8).Value & New String(" ", 41 - Len(Rst.Fields(8).Value)) & Trim(Rst.Fields(6).Value) & " " & Trim(Rst.Fields(7).Value)
                    ' The line is padded to 129, the width that Initprint receives for this
                    ' layout.
                    Lin(0) = Lin(0) & New String(" ", 129 - Len(Lin(0)))
                    DP.PutLine(Lin(0) & "1^   ", Pname)
                End If
                Kin.Ccode = Rst.Fields(0).Value
                Kin.Ecode = Rst.Fields(1).Value
                Kin.Ketos = Rst.Fields(2).Value
                Kin.Kmonth = Rst.Fields(3).Value
                Kin.Kapod = Rst.Fields(4).Value

                ' Only the key fields are set before this call; the totals below read the other
                ' Kin members after it returns.
                LoadKinKin(Kin, False, False, True, False, False, False, False, False)

                ' Kapod 0 rows fill columns 0–19; note that the Khours indices do not follow the
                ' column order, e.g. column 7 takes Khours(8) and column 8 takes Khours(5).
                If Kin.Kapod = 0 Then
                    Sml(Kin.Kmonth - 1, 0) += Kin.Khmeres
                    Sml(Kin.Kmonth - 1, 1) += Kin.Khour
                    For I = 0 To 4
                        Sml(Kin.Kmonth - 1, I + 2) += Kin.Khours(I)
                    Next
                    Sml(Kin.Kmonth - 1, 7) += Kin.Khours(8)
                    Sml(Kin.Kmonth - 1, 8) += Kin.Khours(5)
                    Sml(Kin.Kmonth - 1, 9) += Kin.Khours(9)
                    Sml(Kin.Kmonth - 1, 10) += Kin.KhoursSyn(1)
                    Sml(Kin.Kmonth - 1, 11) += Kin.Khours(6)
                    Sml(Kin.Kmonth - 1, 12) += Kin.Khours(10)
                    Sml(Kin.Kmonth - 1, 13) += Kin.KhoursSyn(2)
                    Sml(Kin.Kmonth - 1, 14) += Kin.Khours(7)
                    Sml(Kin.Kmonth - 1, 15) += Kin.Khours(11)
                    Sml(Kin.Kmonth - 1, 16) += Kin.KhoursSyn(3)
                    Sml(Kin.Kmonth - 1, 17) += Kin.KdtAsth(0) + Kin.KdtAsth(1) + Kin.KdtAsth(2)
                    Sml(Kin.Kmonth - 1, 18) += Kin.KdtAsth(3) + Kin.KdtAsth(4) + Kin.KdtAsth(5)
                    Sml(Kin.Kmonth - 1, 19) += Kin.Kepidoma
                Else
                    ' Kapod 8 is skipped here because Sml1(Kapod-1) would be index 7, one past the
                    ' array's upper bound of 6.
                    If Kin.Kapod <> 8 Then Sml1(Kin.Kapod - 1) += Kin.Khmeres 'Except Case 8
                    If Kin.Kapod = 6 And PrtType = 1 Then Sml(Kin.Kmonth - 1, 1) += Kin.Khour
                End If
                ' Columns 21–24 are added for every Kapod, while column 20 gets only Sapod from
                ' Kapod 8 rows.
                If Kin.Kapod = 8 Then Sml(Kin.Kmonth - 1, 20) += Kin.Sapod
                Sml(Kin.Kmonth - 1, 21) += Kin.Kprim
                Sml(Kin.Kmonth - 1, 22) += Kin.Kprokat(0) + Kin.Kprokat(1) + Kin.Kprokat(2) + Kin.Kprokat(3)
                Sml(Kin.Kmonth - 1, 23) += Kin.Kdaneio
                Sml(Kin.Kmonth - 1, 24) += Kin.KprosDoro

                Ecod = Rst.Fields(1).Value
                Pcod = Rst.Fields(5).Value
                YpoW = If(IsDBNull(Rst.Fields(9).Value), "", CStr(Rst.Fields(9).Value))
                Rst.MoveNext()
                ' The group is printed after MoveNext, so the helpers get Rst already on the next
                ' row, or at EOF, while Pname and the arrays still belong to the group that just
                ' ended.
                If Not Rst.EOF Then
                    If Pcod <> Rst.Fields(5).Value Or Ecod <> Rst.Fields(1).Value Then
                        If PrtType = 0 Then PrtErg0_MisthErg(Rst, DP, Pname, Sml, Sml1) Else PrtErg1_MisthErg(Rst, DP, Pname, Sml, Sml2, Sml1)
                        ' In the summary layout, a change of branch also prints the branch totals
                        ' from Sml2.
                        If Pcod <> Rst.Fields(5).Value And PrtType = 1 Then PrtSums_MisthErg(DP, Pname, Sml2)
                    End If
                Else
                    ' The last group has no following row to compare with, so at EOF it is printed
                    ' here, together with its branch totals in the summary layout.
                    If PrtType = 0 Then PrtErg0_MisthErg(Rst, DP, Pname, Sml, Sml1) Else PrtErg1_MisthErg(Rst, DP, Pname, Sml, Sml2, Sml1)
                    If PrtType = 1 Then PrtSums_MisthErg(DP, Pname, Sml2)
                    Exit Do
                End If
            Loop
            Rst.Close()

            ' The detail layout gets three title rows with twelve month columns and a total; the
            ' summary layout gets four title rows, and its widths match the header padding used
            ' above.
            If PrtType = 0 Then
                DP.FixTitles("Μισθοδοτικά Στοιχεία Εργαζόμενου " & Etos & "/" & ApoMon & "-" & EosMon, 0, False)
                DP.FixTitles("Εταιρεία                                |Εργαζόμενος                                                                            |", 1, True)
                DP.FixTitles("          |  ΙΑΝ   |  ΦΕΒ   |  ΜΑΡ   |  ΑΠΡ   |  ΜΑΙ   |  ΙΟΥΝ  |  ΙΟΥΛ  |  ΑΥΓ   |  ΣΕΠ   |  ΟΚΤ   |  ΝΟΕ   |  ΔΕΚ   |   Σύνολο|", 2, True)
                DP.Initprint(129, 3, 0, 0, True, True, False, "", "Contoso Ltd", "")
            Else
                DP.FixTitles("Συγκεντρωτικά Μισθοδοτικά Στοιχεία Εργαζόμενων " & Etos & "/" & ApoMon & "-" & EosMon, 0, False)
                DP.FixTitles("Εταιρεία                                |", 1, True)
                DP.FixTitles("Εργαζόμενος                      Ημερες  Ωρες   Υπερερ/  Επιπλ.   Υπερ.   Υπερ.   Υπερ. Λοιπές   Νυχτε/  Υπερ.  Κυριακ.  Υπερ.  Νυχτερ.  Υπερ.   Ασθεν.  Ασθεν. ", 2, False)
                DP.FixTitles("                              |  Εργασ.|Παρ/Απ.|γασία  |   Ωρες|   1,40|   1,60|Παρανομ|Υπερωρ.| ρινα  |Νυχτερ.|Αργίες |Κυρ.Αργ|Κυρ.Αρ.|Ν.Κ.Αρ.|  >3   |  <=3  |", 3, True)
                DP.Initprint(160, 4, 0, 0, True, True, False, "", "Contoso Ltd", "")
            End If
            DP.PictPages()
        Else
            ErrMess(18, "", "", 0)
        End If

        ' Only the reference is cleared here, because Rst was already closed inside the branch
        ' that opened it.
        Rst = Nothing
    End Sub

End Module
