' Prints the TANPY report for the year in Etos and the month in Mon(0). It builds a query over
' Kins joined to Ergaz, Company and Ypo, narrows it by the form's range and pattern fields or by
' SqlComp, and opens it as a static, read-only recordset. GetKins_PrtTANPY walks every record,
' loads each one's insurance data, passes matching nonzero amounts to PrtOne_PrtTANPY, and then
' calls PrtSums_PrtTANPY once. When Lbmodule.PopSelected is 1, the walk runs a second time with it
' set to 3, and the shared Prt object is sent to the printer only if RowFnd comes back True.
Option Strict Off
Option Explicit On

Partial Public Class PrtTam
    Inherits System.Windows.Forms.Form
    'INTERNAL  INTERNAL  VARIABLES *****

    '****************************************************************************************************
    '                                            Subroutine PrtTANPY
    '
    '   Arguments:
    '
    '   Purpose:    Print TANPY report.
    '
    '***************************************************************************************************
    Private Sub PrtTANPY()

        Dim Rslt As New ADODB.Recordset
        Dim Prt As New Lbprint
        Dim Prtkin As Lbprog.Kinrec
        Dim RowFnd As Boolean
        Dim Tpers(99) As String
        Dim Tcod(99) As String
        Dim Tnum(99) As Byte
        Dim Sums(99) As Integer
        Dim J, K, L As Byte
        Dim LinNo, Snum As Short
        Dim Tsum(6) As Integer
        Prtkin.Initialize()
        LinNo = 0
        RowFnd = False
        'Printing flag=false
        For I = 0 To 6
            'null accumulators
            Tsum(I) = 0
        Next I
        ' The four 100-slot arrays (indexes 0 to 99) are filled by GetTameia before the query runs
        ' and are then carried through every pass of the record walk.
        GetTameia(Tpers, Tcod, Tnum, Sums)
        'Build SQL statement
        Sql = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod,Kins.Kypo,Ergaz.Eepon,Ergaz.Eonoma," & "Ergaz.EariMhtr,Ergaz.EonomPat,Ergaz.EariMhtr1,Company.Codos,Company.Cpolh,Company.Cthlef," & "(Select Cline From Codes Where Ccode='01'+Ergaz.Eeidik) As Eidik,Ypo.Yaddr,Ypo.Ycity,Ypo.Ythl," & "Company.Cepon,Company.CeidComp,Company.Yepon,Company.Yonoma,Company.Cedra,Company.CafmTayf,Company.Camt" & " From ((Kins Inner Join Ergaz On Ergaz.Ccode=Kins.Ccode And Ergaz.Ecode=Kins.Ecode)" & " Inner Join Company On Company.Ccode=Kins.Ccode)" & " Inner Join Ypo On Ypo.Ccode=Kins.Ccode And Ypo.Ycode=Kins.Kypo" & " Where Kins.OthPrg=0 And Kins.Kapod In (0,1,2,3,6,8) And Kins.Ketos=" & Val(Etos.Text) & " And Kins.Kmonth=" & Val(Mon(0).Text)
        'Without selection criteria
        If SqlComp = "" Then
            ' Single quotes are doubled so that typed codes stay inside their SQL literals.
            If Trim(C(0)) <> "" Or Trim(C(1)) <> "" Or Trim(C(2)) <> "" Then
                'company criteria
                Sql &= " And Kins.Ccode>='" & Replace(C(0), "'", "''") & "' And Kins.Ccode<='" & Replace(C(1), "'", "''") & "'"
                'asterisks condition
                If Ccode(2).Text <> New String("*", 10) Then Sql &= " And Kins.Ccode Like '" & Replace(C(2), "'", "''") & "'"
                ' The Ypo range is nested inside the company test, so it applies only when a
                ' company field is filled. An all-asterisk pattern, 4 wide here and 10 wide for
                ' company and employee codes, adds no Like clause.
                If Trim(Y(0)) <> "" Or Trim(Y(1)) <> "" Or Trim(Y(2)) <> "" Then
                    'ypo criteria
                    Sql &= " And Kins.Kypo>='" & Replace(Y(0), "'", "''") & "' And Kins.Kypo<='" & Replace(Y(1), "'", "''") & "'"
                    'asterisks condition
                    If Ycode(2).Text <> New String("*", 4) Then Sql &= " And Kins.Kypo Like '" & Replace(Y(2), "'", "''") & "'"
                End If
            End If
            If Trim(E(0)) <> "" Or Trim(E(1)) <> "" Or Trim(E(2)) <> "" And E(2) <> New String("*", 10) Then
                'employee criteria
                Sql &= " And Kins.Ecode>='" & Replace(E(0), "'", "''") & "' And Kins.Ecode<='" & Replace(E(1), "'", "''") & "'"
                'asterisks condition
                If Ecode(2).Text <> New String("*", 10) Then Sql &= " And Kins.Ecode Like '" & Replace(E(2), "'", "''") & "'"
            End If
        Else
            'with selection criteria
            Sql &= SqlComp
        End If

        ' Index 9 means any Kapod; any other index is used directly as the Kapod value. Because
        ' the base query already limits Kapod to 0, 1, 2, 3, 6 and 8, an index such as 4 yields no
        ' rows.
        If Apod.SelectedIndex <> 9 Then Sql &= " And Kapod=" & Apod.SelectedIndex
        ' When unchecked, Kypo is in the sort, so rows come grouped by Ypo within each company and
        ' Kapod; when checked, Ypo is left out of the ordering.
        If SumYpo.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            Sql &= " Order By Kins.Ccode,Kins.Kapod,Kins.Kypo,Ergaz.Eepon"
        Else
            Sql &= " Order By Kins.Ccode,Kins.Kapod,Ergaz.Eepon"
        End If
        ' A static cursor gives a usable RecordCount and allows the MoveFirst and MoveLast calls
        ' that the walk relies on.
        Rslt.Open(Sql, Lbmodule.MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        Dim MaxTams As Integer
        ' The walk starts with MoveFirst and reads fields before testing EOF, so it needs at least
        ' one record; with none, only the not-found message appears.
        If Rslt.RecordCount > 0 Then
            GetKins_PrtTANPY(Rslt, Prtkin, J, Prt, RowFnd, Tcod, Tpers, Tnum, Tsum, MaxTams, Sums, K, LinNo, L)
            ' The first pass tests column 0 of the amounts; the second, with PopSelected set to 3,
            ' tests column 1 and prints into the same Prt. PopSelected is left at 3 afterwards.
            If Lbmodule.PopSelected = 1 Then
                Lbmodule.PopSelected = 3
                GetKins_PrtTANPY(Rslt, Prtkin, J, Prt, RowFnd, Tcod, Tpers, Tnum, Tsum, MaxTams, Sums, K, LinNo, L)
            End If
            If RowFnd Then
                'INITIALISE PRINT CONTROL
                Prt.FixTitles(New String(" ", 148) & "|", 0, True)
                ' The width 70*2+9 is 149, the same length as the title line above: 148 spaces
                ' plus the bar.
                Prt.Initprint(70 * 2 + 9, 1, 0, 0, True, True, False, "", "", "")
                'SEND PICT TO PRINTER
                Prt.PictPages()
            End If
        End If
        'Not found
        If RowFnd = False Then Lbmodule.ErrMess(18, "", "", 0)
        ' Closing the recordset and dropping the reference release the connection's cursor.
        Rslt.Close()
        Rslt = Nothing
    End Sub

    '****************************************************************************************************
    '                                         Subroutine GetKins_PrtTANPY
    '
    '   Arguments:  Main recordset, insurance structure, variables, LISTPICTURES control
    '
    '   Purpose:    Loads insurance from salaries database in insurance structure
    '               for printing.  It searches for non-zero amounts.  If a
    '               non-zero amount is found, PrtOne_PrtTANPY is called to print
    '               the current employee.  When the last record is reached (EOF),
    '               PrtSums_PrtTANPY is called to print the totals.
    '
    '***************************************************************************************************
    Private Sub GetKins_PrtTANPY(ByRef RstRslt As ADODB.Recordset, ByRef Prtkin As Lbprog.Kinrec, ByRef J As Byte, ByRef Prt As Lbprint, ByRef RowFnd As Boolean, ByRef Tpers() As String, ByRef Tcod() As String, ByRef Tnum() As Byte, ByRef Sums() As Integer, ByRef Snum As Integer, ByRef Tsum() As Integer, ByRef K As Byte, ByRef LinNo As Short, ByRef L As Byte)
        'move the recordset pointer to the beginning
        RstRslt.MoveFirst()
        ' The loop test comes after the body, so the first record is always processed; the caller
        ' guarantees at least one record exists.
        Do
            'load insurance record for kathe stmemployee
            Prtkin.Ccode = CStr(RstRslt.Fields(0).Value)
            Prtkin.Ecode = CStr(RstRslt.Fields(1).Value)
            Prtkin.Ketos = CShort(RstRslt.Fields(2).Value)
            Prtkin.Kmonth = CByte(RstRslt.Fields(3).Value)
            Prtkin.Kapod = CByte(RstRslt.Fields(4).Value)
            ' The first five fields (Ccode, Ecode, Ketos, Kmonth, Kapod) form the key that
            ' LoadKinKin uses to fill the rest of Prtkin.
            Lbprog.LoadKinKin(Prtkin, False, True, True, False, False, False, False, False)
            ' The 12 slots of Prtkin are each compared against all 100 table entries.
            For I = 0 To 11
                For J = 0 To 99
                    'find positive amounts
                    If Prtkin.KtamCod(I) = Tcod(J) And Trim(Prtkin.KtamCod(I)) <> "" And ((Prtkin.KergazAx(I, 0) + Prtkin.KergodAx(I, 0) <> 0 And Lbmodule.PopSelected = 1) Or (Prtkin.KergazAx(I, 1) + Prtkin.KergodAx(I, 1) <> 0 And Lbmodule.PopSelected = 3) Or (Prtkin.KergazAx(I, 0) + Prtkin.KergodAx(I, 0) + Prtkin.KergazAx(I, 1) + Prtkin.KergodAx(I, 1) <> 0 And Lbmodule.PopSelected = 2)) Then
                        ' TamPos is shared state that tells the print routine which of the 12
                        ' slots matched.
                        TamPos = I
                        PrtOne_PrtTANPY(RstRslt, Prtkin, J, Prt, Tcod, Tpers, RowFnd, Tnum, Sums, Snum, Tsum, K, LinNo, L)
                    End If
                Next J
            Next I
            RstRslt.MoveNext()
        Loop Until RstRslt.EOF
        ' After MoveNext reaches EOF there is no current record, so MoveLast makes the final row
        ' current again for the totals routine.
        RstRslt.MoveLast()

        ' Totals are printed once per pass, after every record has been walked.
        Call PrtSums_PrtTANPY(RstRslt, Prt, Tnum, Tcod, Tpers, Sums, Snum, Tsum, K, LinNo, Prtkin, L)
    End Sub
End Class
