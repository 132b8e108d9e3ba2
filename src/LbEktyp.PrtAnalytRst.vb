' Prints a yearly report of payments per beneficiary, grouped by company. PrtAnalytRst builds and
' runs a query joining Kins rows to employees and companies, walks the sorted rows, loads and
' totals each row's record, and adds its amounts into per-employee sums through SumOne_AnalytRst.
' When the employee key or the company changes, PrtErg_AnalytRst prints one line and rolls the
' employee sums into the company sums; at each company end PrtSums_AnalytRst prints the totals and
' the company line. Both printers step back one row to read the finished group and then forward
' again, so they expect the cursor on the row after that group.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Module LbEktyp

    Public Sub PrtAnalytRst(ByVal Acomp As String, ByVal Ecomp As String, ByVal Mcomp As String, ByVal Etos As Short, ByVal EpilComp As String)
        Dim Prt As New Lbprint
        Dim RstRslt As New ADODB.Recordset
        Dim Prtkin As Lbprog.Kinrec
        Dim KinCcode As String
        Dim ErgCcode As String
        Dim ErgEafm As String
        Dim Wstr As String
        Dim Aa As Integer
        Dim Efm As Short
        ' Ysums holds company totals and Esums holds one employee's totals, all in cents, indexed
        ' like the report's amount columns: 0 earnings, 1 contributions, 2 withheld tax, 3 stamp
        ' duty, 4 OGA stamp, 5 other contributions.
        Dim Ysums(5) As Integer
        Dim BasMisthos As Integer
        Dim Esums(5) As Integer
        Dim XarPos(2) As Integer

        Prtkin.Initialize()
        FixOria(Acomp, Ecomp, Mcomp, 10)
        ' Fills XarPos before any row is printed; PrtErg_AnalytRst reads XarPos(2) as the stamp
        ' rate.
        LoadParams(Etos, BasMisthos, XarPos)
        Wstr = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod,Company.CafmTayf,Company.Cepon," & _
               "Ergaz.EapodType,Company.Cstrogg,Ergaz.Eepon,Ergaz.Eonoma,Ergaz.Eodos,Ergaz.Earithm," & _
               "Ergaz.Epolh,Ergaz.Etk,Ergaz.Eafm From (Kins Inner Join Ergaz On Kins.Ccode=Ergaz.Ccode And " & _
               "Kins.Ecode=Ergaz.Ecode) Inner Join Company On Kins.Ccode=Company.Ccode Where ((Ergaz.EypalOrom=3)" & _
               " Or (Ergaz.EypalOrom=5)) And Ergaz.Efmy=1 And Kins.Kapod<>5 " & _
               "And Kins.Ketos=" & CStr(Etos)
        If EpilComp = "" Then
            ' The range filter is skipped when all three are empty or Mcomp is ten asterisks; a
            ' non-empty Mcomp is also added as a LIKE pattern. Quotes are doubled so a code cannot
            ' break the SQL literal.
            If Acomp <> "" Or Ecomp <> "" Or (Mcomp <> "" And Mcomp <> New String("*", 10)) Then
                Wstr = Wstr & " And Kins.Ccode>='" & Replace(Trim(Acomp), "'", "''") & "' And Kins.Ccode<='" & Replace(Trim(Ecomp), "'", "''") & "'"
                If Mcomp <> "" And Mcomp <> New String("*", 10) Then Wstr = Wstr & " And Kins.Ccode Like '" & Replace(Trim(Mcomp), "'", "''") & "'"
            End If
        Else
            Wstr = Wstr & " And ("
            ' EpilComp is read as back-to-back 10-character codes, each trimmed and OR-ed; e.g.
            ' "A001      B002      " gives "(Ergaz.Ccode='A001' Or Ergaz.Ccode='B002')" once the
            ' trailing " Or " (4 chars) is cut at the next step.
            Do
                Wstr = Wstr & "Ergaz.Ccode='" & Replace(Trim(Mid(EpilComp, 1, 10)), "'", "''") & "' Or "
                EpilComp = Right(EpilComp, Len(EpilComp) - 10)
            Loop Until EpilComp = ""
            Wstr = Left(Wstr, Len(Wstr) - 4) & ")"
        End If
        ' The sort keeps each company's rows together and, within it, each AFM and EapodType pair
        ' together, which the group-change tests below depend on.
        Wstr = Wstr & " Order By Company.Cepon,Kins.Ccode,Ergaz.Eafm,Ergaz.EapodType"
        ' A static cursor gives a real RecordCount and allows the MovePrevious and MoveLast calls
        ' made by the helpers.
        RstRslt.Open(Wstr, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If RstRslt.RecordCount > 0 Then
            Prt.MdiParent = Main
            Prt.Show()
            Prt.InitTitles("LbCompDt  ErgDt", "Εταιρεία  Εργ/μενος")
            RstRslt.MoveFirst()
            ' Outer loop runs once per company; the serial number Aa restarts at 1 for each
            ' company.
            Do   'Για κάθε εταιρεία
                For I = 0 To 5
                    Esums(I) = 0
                    Ysums(I) = 0
                Next I
                ErgCcode = ""
                KinCcode = ""
                ErgEafm = ""
                Aa = 0
                Efm = -1
                Do
                    ' On the first row ErgCcode is empty, so the company is taken; when a later
                    ' row has another Ccode, the pending employee line is printed and the inner
                    ' loop ends with the cursor on that new company's first row.
                    If ErgCcode <> Trim(RstRslt.Fields(0).Value) Or ErgCcode = "" Then 'Αλλαγή εργοδοτη
                        If ErgCcode <> "" Then 'Εκτυπωση προηγουμενου εργαζομενου
                            If Esums(0) <> 0 Then PrtErg_AnalytRst(Prt, RstRslt, Aa, Ysums, Esums, XarPos)
                            Exit Do
                        Else
                            ErgCcode = Trim(RstRslt.Fields(0).Value)
                            KinCcode = ""
                            ErgEafm = ""
                            Efm = -1
                        End If
                    End If
                    ' An employee group is keyed by the first 9 characters of Eafm (last field)
                    ' together with EapodType (field Count-9), so one AFM with two payment types
                    ' prints two lines.
                    If KinCcode <> Left(RstRslt.Fields(RstRslt.Fields.Count - 1).Value, 9) Or Efm <> RstRslt.Fields(RstRslt.Fields.Count - 9).Value Or KinCcode = "" Then 'Αλλαγή εργαζομενου
                        If KinCcode <> "" And Esums(0) <> 0 Then PrtErg_AnalytRst(Prt, RstRslt, Aa, Ysums, Esums, XarPos)
                        For I = 0 To 5
                            Esums(I) = 0
                        Next I
                        KinCcode = Left(RstRslt.Fields(RstRslt.Fields.Count - 1).Value, 9)
                        Efm = RstRslt.Fields(RstRslt.Fields.Count - 9).Value
                    End If
                    If ErgEafm <> Trim(RstRslt.Fields(1).Value) Or ErgEafm = "" Then ErgEafm = Trim(RstRslt.Fields(1).Value)
                    Prtkin.Ccode = RstRslt.Fields(0).Value
                    Prtkin.Ecode = RstRslt.Fields(1).Value
                    Prtkin.Ketos = RstRslt.Fields(2).Value
                    Prtkin.Kmonth = RstRslt.Fields(3).Value
                    Prtkin.Kapod = RstRslt.Fields(4).Value
                    ' Loads and totals the row's record identified by the five key fields just
                    ' set, before SumOne_AnalytRst reads its amounts.
                    LoadKinKin(Prtkin, False, False, True, False, False, False, False, False)
                    CalcKinSums(Prtkin)
                    SumOne_AnalytRst(Prtkin, Esums)
                    RstRslt.MoveNext()
                Loop Until RstRslt.EOF = True
                ' Prints the last employee of the company; if PrtErg_AnalytRst already ran at the
                ' company change, Esums is zero and nothing prints twice.
                If Esums(0) <> 0 Then PrtErg_AnalytRst(Prt, RstRslt, Aa, Ysums, Esums, XarPos)
                PrtSums_AnalytRst(RstRslt, Prt, Ysums)
            Loop Until RstRslt.EOF = True
            RstRslt.Close()
            ' Titles are set after all lines are queued; the header row widths match the fixed
            ' 181-character detail line built in PrtErg_AnalytRst.
            Prt.FixTitles("Αναλυτικός πίνακας με τα στοιχεία των δικαιούχων και τα ποσά των αμοιβών κτλ. που καταβλήθηκαν στο έτος " & CStr(Etos), 0, False)
            Prt.FixTitles(" Α/Α|Α.Φ.Μ.        |Επώνυμο                     |Ονομα        |Οδος                  |Πόλη          |Τ.Κ. |Κωδ.Αμοιβ.|  Αποδοχές| Εισφορές|Παρ.Φόρος|Χαρτ/σημο|ΟΓΑ Χαρτ.|Εισφ.Αλλ.|KK|", 1, True, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1)
            Prt.FixTitles(New String(" ", 181) & "|", 2, True)
            Prt.Initprint(182, 3, 0, 0, False, False, False, "", "", "")
            Prt.PictPages()
        Else
            RstRslt.Close()
            ErrMess(18, "", "", 0)
        End If
        RstRslt = Nothing
    End Sub

    Private Sub PrtErg_AnalytRst(ByRef Prt As Lbprint, ByVal RstRslt As ADODB.Recordset, _
                                 ByRef Aa As Integer, ByRef Ysums() As Integer, ByRef Esums() As Integer, _
                                 ByVal XarPos() As Integer)
        ' The cursor is on the first row of the next group, or at EOF after the last one, so it
        ' steps back to read the finished group's own fields; the MoveNext at the end restores the
        ' position.
        If RstRslt.EOF Then
            RstRslt.MoveLast()
        Else
            RstRslt.MovePrevious()
        End If
        ' When field Count-8 (Cstrogg) is 1, the summed stamp amounts are replaced by computed
        ' ones: with Esums(0)=100000 and XarPos(2)=300, Esums(3)=100000*0.03=3000 and
        ' Esums(4)=3000/5=600.
        If RstRslt.Fields(RstRslt.Fields.Count - 8).Value = 1 Then
            Esums(3) = RoundNum(Esums(0) * (XarPos(2) / 10000), 0)
            Esums(4) = RoundNum(Esums(3) / 5, 0)
        End If
        Aa = Aa + 1
        ' Serial is right-aligned in 4 columns and turns into "****" past 9999.
        Wstr = Format(Aa, "###0")
        If Len(Wstr) > 4 Then Wstr = New String("*", 4)
        Wstr = New String(" ", 4 - Len(Wstr)) & Wstr
        ' Columns are padded to fixed widths (5, 15, 29, 14, 23, 15, 6, then 11 blanks for the
        ' payment-code column) so the line lines up with the header.
        Lin(0) = Wstr & " "
        Lin(0) = Lin(0) & RstRslt.Fields(RstRslt.Fields.Count - 1).Value & New String(" ", 15 - Len(RstRslt.Fields(RstRslt.Fields.Count - 1).Value))
        Lin(0) = Lin(0) & Left(RstRslt.Fields(RstRslt.Fields.Count - 7).Value, 28) & New String(" ", 29 - Len(Left(RstRslt.Fields(RstRslt.Fields.Count - 7).Value, 28)))
        Lin(0) = Lin(0) & Left(RstRslt.Fields(RstRslt.Fields.Count - 6).Value, 13) & New String(" ", 14 - Len(Left(RstRslt.Fields(RstRslt.Fields.Count - 6).Value, 13)))
        Lin(0) = Lin(0) & Left(RstRslt.Fields(RstRslt.Fields.Count - 5).Value, 18) & " " & Left(RstRslt.Fields(RstRslt.Fields.Count - 4).Value, 3) & New String(" ", 23 - Len(Left(RstRslt.Fields(RstRslt.Fields.Count - 5).Value, 18) & " " & Left(RstRslt.Fields(RstRslt.Fields.Count - 4).Value, 3)))
        Lin(0) = Lin(0) & Left(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, 14) & New String(" ", 15 - Len(Left(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, 14)))
        Lin(0) = Lin(0) & RstRslt.Fields(RstRslt.Fields.Count - 2).Value & New String(" ", 6 - Len(RstRslt.Fields(RstRslt.Fields.Count - 2).Value))
        Lin(0) = Lin(0) & New String(" ", 11)
        ' Amounts are cents shown with two decimals, e.g. 123456 gives "1234.56" right-aligned to
        ' 10 characters; anything too wide shows as asterisks.
        Wstr = Format(Esums(0) / 100, "######0.00")
        If Len(Wstr) > 10 Then Wstr = New String("*", 10)
        Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
        Lin(0) = Lin(0) & Wstr & " "
        Wstr = Format(Esums(1) / 100, "######0.00")
        If Len(Wstr) > 9 Then Wstr = New String("*", 9)
        Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
        Lin(0) = Lin(0) & Wstr & " "
        Wstr = Format(Esums(2) / 100, "#####0.00")
        If Len(Wstr) > 9 Then Wstr = New String("*", 9)
        Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
        Lin(0) = Lin(0) & Wstr & " "
        Wstr = Format(Esums(3) / 100, "#####0.00")
        If Len(Wstr) > 9 Then Wstr = New String("*", 9)
        Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
        Lin(0) = Lin(0) & Wstr & " "
        Wstr = Format(Esums(4) / 100, "#####0.00")
        If Len(Wstr) > 9 Then Wstr = New String("*", 9)
        Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
        Lin(0) = Lin(0) & Wstr & " "
        Wstr = Format(Esums(5) / 100, "#####0.00")
        If Len(Wstr) > 9 Then Wstr = New String("*", 9)
        Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
        Lin(0) = Lin(0) & Wstr & " "
        ' EapodType is shown as two digits with a leading zero, e.g. 3 becomes "03".
        Lin(0) = Lin(0) & New String("0", 2 - Len(CStr(RstRslt.Fields(RstRslt.Fields.Count - 9).Value))) & CStr(RstRslt.Fields(RstRslt.Fields.Count - 9).Value)
        ' The second argument carries the company and employee codes laid out in fixed widths.
        Prt.PutLine(Lin(0) & "1    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)))
        ' Adds the employee sums into the company totals and clears them so the next group starts
        ' from zero.
        For I = 0 To 5
            Ysums(I) = Ysums(I) + Esums(I)
            Esums(I) = 0
        Next I
        RstRslt.MoveNext()
    End Sub

    ''' <summary>
    ''' Adds one Kins record to the employee sums in cents: earnings less the first five deductions
    ''' whose KepFmy flag is 0, contributions from the twelve slots not flagged by KtamEpag or
    ''' Kcalc, less Keee and, when Itsmede is 1, both Kmee values.
    ''' </summary>
    Private Sub SumOne_AnalytRst(ByRef Prtkin As Lbprog.Kinrec, ByRef Esums() As Integer)
        Esums(0) = Esums(0) + Prtkin.Sapod
        For I = 0 To 11
            If I <= 4 Then
                If Prtkin.KepFmy(I) = 0 Then Esums(0) = Esums(0) - Prtkin.KepidAxia(I)
            End If
            If Not Prtkin.KtamEpag(I) = 1 And Prtkin.Kcalc(I) = 0 Then Esums(1) = Esums(1) + Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)
        Next I
        Esums(1) = Esums(1) - Prtkin.Keee - IIf(Prtkin.Itsmede = 1, Prtkin.Kmee(0) + Prtkin.Kmee(1), 0)
        Esums(2) = Esums(2) + Prtkin.Kfmy(0) + Prtkin.Kfmy(1)
        Esums(3) = Esums(3) + Prtkin.KergazXart
        Esums(4) = Esums(4) + Prtkin.KergazOga
        Esums(5) = Esums(5) + Prtkin.KeisfAll
    End Sub

    Private Sub PrtSums_AnalytRst( _
                                  ByRef RstRslt As ADODB.Recordset, ByRef Prt As Lbprint, ByRef Ysums() As Integer)
        ' Totals are printed only when the company has earnings; the company name and AFM line is
        ' printed in every case.
        If Ysums(0) <> 0 Then
            Prt.PutLine(New String(" ", 182) & "2^   ", "")
            ' The label and padding fill 118 columns so the totals fall under the same amount
            ' columns as the detail lines.
            Lin(0) = "     Συνολα" & New String(" ", 107)
            Wstr = Format(Ysums(0) / 100, "######0.00")
            If Len(Wstr) > 10 Then Wstr = New String("*", 10)
            Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
            Lin(0) = Lin(0) & Wstr & " "
            Wstr = Format(Ysums(1) / 100, "######0.00")
            If Len(Wstr) > 9 Then Wstr = New String("*", 9)
            Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
            Lin(0) = Lin(0) & Wstr & " "
            Wstr = Format(Ysums(2) / 100, "#####0.00")
            If Len(Wstr) > 9 Then Wstr = New String("*", 9)
            Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
            Lin(0) = Lin(0) & Wstr & " "
            Wstr = Format(Ysums(3) / 100, "#####0.00")
            If Len(Wstr) > 9 Then Wstr = New String("*", 9)
            Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
            Lin(0) = Lin(0) & Wstr & " "
            Wstr = Format(Ysums(4) / 100, "#####0.00")
            If Len(Wstr) > 9 Then Wstr = New String("*", 9)
            Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
            Lin(0) = Lin(0) & Wstr & " "
            Wstr = Format(Ysums(5) / 100, "#####0.00")
            If Len(Wstr) > 9 Then Wstr = New String("*", 9)
            Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
            Lin(0) = Lin(0) & Wstr & "   "
            Prt.PutLine(Lin(0) & "1    ", "")
        End If
        ' Steps back to the company's last row to read its name (Count-10) and AFM (Count-11),
        ' then MoveNext restores the cursor so the outer loop's EOF test still holds.
        If RstRslt.EOF Then
            RstRslt.MoveLast()
        Else
            RstRslt.MovePrevious()
        End If
        Prt.PutLine(New String(" ", 181) & "2    ", "")
        Lin(0) = "Επώνυμο/μια : " & RstRslt.Fields(RstRslt.Fields.Count - 10).Value & " Α.Φ.Μ.:" & RstRslt.Fields(RstRslt.Fields.Count - 11).Value
        Lin(0) = Lin(0) & New String(" ", 181 - Len(Lin(0)))
        Prt.PutLine(Lin(0) & "2#   ", "")
        RstRslt.MoveNext()
    End Sub

End Module
