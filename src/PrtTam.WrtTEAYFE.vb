' Exports monthly payroll contribution data to text files, one file per company and payment type.
' WrtTEAYFE reads the Kins rows for the chosen year and month, joined to employee and company data
' and sorted so that rows for one company, payment type and employee arrive together. For each row
' it loads the full record. For every fund slot that matches a known fund and has nonzero
' contributions, it calls SumOne_WrtTEAYFE to add the amounts into the Days, Apods and Eisf
' buckets. On an employee break WrtOne_WrtTEAYFE writes the totals, and on a company or
' payment-type break Transfer_WrtTEAYFE handles the previous group before a new file is opened.
Option Strict Off
Option Explicit On
Imports ADODB
Partial Public Class PrtTam
    Inherits System.Windows.Forms.Form
#Region "Declarations"
#End Region
#Region "NewProgram"
    Private Sub WrtTEAYFE()
        Dim Prtkin As Lbprog.Kinrec
        Dim CurrEmp As Byte
        Dim PrtRst As New ADODB.Recordset
        Dim Ktam(99) As String
        Dim Tname(99) As String
        Dim ViewAs(99) As Byte
        Dim EmpPost(99) As Integer
        Dim TamIdx As Byte
        Dim Comp As String
        Dim BarEpon As String
        Dim BarOnom As String
        Dim Kapod As Byte
        Dim EarMhtr As String
        Dim FndRow As Boolean
        Dim FndCom As Boolean
        Dim PrevCom As Short
        Dim BarArea As Byte
        Dim Days(10) As Short
        Dim Apods(10) As Integer
        ' Eisf is indexed by bucket column (0 to 10), then by two contribution sides.
        ' SumOne_WrtTEAYFE fills only the first side.
        Dim Eisf(10, 1, 1) As Integer
        Dim CompEisf(1) As Integer
        Dim CompAEpid, CompEpid As Integer
        Dim CompDhlEisf(1, 1) As Integer
        Prtkin.Initialize()
        Comp = ""
        BarEpon = ""
        FndRow = False
        FndCom = False
        PrevCom = -1
        CompAEpid = 0
        CompEpid = 0
        ' The company-level totals start at zero and are passed by reference into WrtOne_WrtTEAYFE
        ' and Transfer_WrtTEAYFE.
        CompDhlEisf(0, 0) = 0 : CompDhlEisf(0, 1) = 0
        CompDhlEisf(1, 0) = 0 : CompDhlEisf(1, 1) = 0
        For I = 0 To 10
            Days(I) = 0
            Apods(I) = 0
            Eisf(I, 0, 0) = 0
            Eisf(I, 0, 1) = 0
            Eisf(I, 1, 0) = 0
            Eisf(I, 1, 1) = 0
        Next I
        ' Fills the fund code table Ktam. A slot of the loaded record is summed only when its code
        ' matches an entry in this table.
        GetTameia(Ktam, Tname, ViewAs, EmpPost)
        ' Only payment types 0, 1, 2, 3, 6 and 8 are read. These are exactly the cases mapped to
        ' file suffixes below and to bucket columns in SumOne_WrtTEAYFE.
        Sql = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod,Ergaz.Eepon,Ergaz.Eonoma,Ergaz.EariMhtr,Ergaz.Ekathg,Company.Camt" & vbCrLf & "From (Kins Inner Join Ergaz On Ergaz.Ccode=Kins.Ccode And Ergaz.Ecode=Kins.Ecode) Inner Join Company On Company.Ccode=Kins.Ccode" & vbCrLf & "Where Kins.OthPrg=0 And Kins.Kapod In (0,1,2,3,6,8) And Kins.Ketos=" & Val(Etos.Text) & " And Kins.Kmonth=" & Val(Mon(0).Text)
        If SqlComp = "" Then
            If Trim(C(0)) <> "" Or Trim(C(1)) <> "" Or Trim(C(2)) <> "" Then
                ' Single quotes are doubled so that the typed codes stay inside the SQL string
                ' literals.
                Sql = Sql & " And Kins.Ccode>='" & Replace(C(0), "'", "''") & "' And Kins.Ccode<='" & Replace(C(1), "'", "''") & "'"
                ' A pattern box holding ten asterisks means "match all", so no Like clause is
                ' added.
                If Ccode(2).Text <> New String("*"c, 10) Then
                    Sql = Sql & " And Kins.Ccode Like '" & Replace(C(2), "'", "''") & "'"
                End If
                If Trim(Y(0)) <> "" Or Trim(Y(1)) <> "" Or Trim(Y(2)) <> "" Then
                    Sql = Sql & " And Kins.Kypo>='" & Replace(Y(0), "'", "''") & "' And Kins.Kypo<='" & Replace(Y(1), "'", "''") & "'"
                    If Ycode(2).Text <> New String("*"c, 4) Then
                        Sql = Sql & " And Kins.Kypo Like '" & Replace(Y(2), "'", "''") & "'"
                    End If
                End If
            End If
            ' And binds before Or here, so the all-asterisk check qualifies only the E(2) test.
            If Trim(E(0)) <> "" Or Trim(E(1)) <> "" Or Trim(E(2)) <> "" And E(2) <> New String("*"c, 10) Then
                Sql = Sql & " And Kins.Ecode>='" & Replace(E(0), "'", "''") & "' And Kins.Ecode<='" & Replace(E(1), "'", "''") & "'"
                If Ecode(2).Text <> New String("*"c, 10) Then
                    Sql = Sql & " And Kins.Ecode Like '" & Replace(E(2), "'", "''") & "'"
                End If
            End If
        Else
            Sql = Sql & SqlComp
        End If
        ' Index 9 of the payment-type list applies no Kapod filter.
        If Apod.SelectedIndex <> 9 Then Sql = Sql & " And Kapod=" & CStr(Apod.SelectedIndex)
        ' The break logic in the loop depends on this order. Without it, one employee or company
        ' could be split across several writes or files.
        Sql = Sql & " Order By Kins.Ccode,Kins.Kapod,Kins.Ecode"
        PrtRst.Open(Sql, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
        If PrtRst.RecordCount > 0 Then
            PrtRst.MoveFirst()
            Do
                ' BarEpon is empty only on the first row. Afterwards the previous employee's
                ' totals are written when the employee, payment type or company changes.
                If BarEpon <> "" And (BarEpon <> PrtRst.Fields(1).Value Or PrevCom <> PrtRst.Fields(4).Value Or Comp <> PrtRst.Fields(0).Value) Then
                    WrtOne_WrtTEAYFE(CompEisf, EarMhtr, Days, Apods, Eisf, PrtRst, Kapod, Prtkin, BarArea, CurrEmp, BarOnom, CompAEpid, CompEpid, CompDhlEisf)
                End If
                ' A new output file starts for each company and payment type.
                If Comp = "" Or Comp <> PrtRst.Fields(0).Value Or PrevCom <> PrtRst.Fields(4).Value Then
                    If Comp <> "" Then Transfer_WrtTEAYFE(CompAEpid, CompEpid, CompDhlEisf, FndCom, Kapod, PrevCom, BarOnom)
                    ' Builds the file name from the last two characters of the year and a
                    ' two-digit month. For example, month 7 with payment type 1 gives the suffix
                    ' "07" followed by "04".
                    FlExtName = "C:\K" & Microsoft.VisualBasic.Right(PrtRst.Fields(2).Value, 2) & IIf(PrtRst.Fields(3).Value <= 9, "0" & CStr(PrtRst.Fields(3).Value), CStr(PrtRst.Fields(3).Value))
                    Select Case PrtRst.Fields(4).Value
                        Case 0 : FlExtName = FlExtName & "01"
                        Case 1 : FlExtName = FlExtName & "04"
                        Case 2 : FlExtName = FlExtName & "03"
                        Case 3 : FlExtName = FlExtName & "05"
                        Case 6 : FlExtName = FlExtName & "15"
                        Case 8 : FlExtName = FlExtName & "02"
                    End Select
                    For CurrEmp = 0 To 9
                        ' The last field, Company.Camt, holds up to ten 24-character blocks. A
                        ' block whose first four characters equal EidTam.Text supplies a
                        ' 9-character number from positions 5 to 13, padded on the left with
                        ' zeros. If no block matches, BarOnom keeps its previous value.
                        If EidTam.Text = Mid(PrtRst.Fields(PrtRst.Fields.Count - 1).Value, CurrEmp * 24 + 1, 4) Then
                            BarOnom = New String("0"c, 9 - Len(Trim(Mid(PrtRst.Fields(PrtRst.Fields.Count - 1).Value, CurrEmp * 24 + 5, 9)))) & Trim(Mid(PrtRst.Fields(PrtRst.Fields.Count - 1).Value, CurrEmp * 24 + 5, 9))
                            FlExtName = FlExtName & BarOnom
                            Exit For
                        End If
                    Next CurrEmp
                    ' If GetFile fails, the run stops and no further files are written.
                    If GetFile(PrtRst.Fields(0).Value, "") = False Then GoTo ExitHere
                    ' OpenMode.Output creates the file, or truncates an existing one.
                    FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)
                End If
                ' These keys are remembered for the break test at the top of the next pass.
                Comp = PrtRst.Fields(0).Value
                BarEpon = PrtRst.Fields(1).Value
                PrevCom = PrtRst.Fields(4).Value
                Prtkin.Ccode = PrtRst.Fields(0).Value
                Prtkin.Ecode = PrtRst.Fields(1).Value
                Prtkin.Ketos = PrtRst.Fields(2).Value
                Prtkin.Kmonth = PrtRst.Fields(3).Value
                Prtkin.Kapod = PrtRst.Fields(4).Value
                LoadKinKin(Prtkin, False, True, True, False, False, False, False, False)
                For I = 0 To 11
                    For TamIdx = 0 To 99
                        If Prtkin.KtamCod(I) = Ktam(TamIdx) And Trim(Prtkin.KtamCod(I)) <> "" And (Prtkin.KergazAx(I, 0) + Prtkin.KergodAx(I, 0) + Prtkin.KergazAx(I, 1) + Prtkin.KergodAx(I, 1)) <> 0 Then SumOne_WrtTEAYFE(FndRow, FndCom, Prtkin, PrtRst, CurrEmp, CompEisf, EarMhtr, Days, Apods, Kapod, Eisf, BarArea)
                    Next TamIdx
                Next I
                PrtRst.MoveNext()
            Loop Until PrtRst.EOF = True
            ' The last employee and file are flushed here.
            If FndCom Then WrtOne_WrtTEAYFE(CompEisf, EarMhtr, Days, Apods, Eisf, PrtRst, Kapod, Prtkin, BarArea, CurrEmp, BarOnom, CompAEpid, CompEpid, CompDhlEisf)
            Transfer_WrtTEAYFE(CompAEpid, CompEpid, CompDhlEisf, FndCom, Kapod, PrevCom, BarOnom)
        End If
        ' FndRow stays False when no record had a matching fund slot, including when the query
        ' returned no rows.
        If FndRow = False Then
            FileClose(1)
            ErrMess(18, "", "", 0)
        End If
ExitHere:
        PrtRst.Close()
        PrtRst = Nothing
        On Error GoTo 0
    End Sub
    Private Sub SumOne_WrtTEAYFE(ByRef RowFnd As Boolean, ByRef ComFnd As Boolean, ByRef Prtkin As Lbprog.Kinrec, ByRef RstRslt As ADODB.Recordset, ByRef K As Byte, ByRef Posost() As Integer, ByRef EarMhtr As String, ByRef Days() As Short, ByRef Apods() As Integer, ByRef M As Byte, ByRef Eisf(,,) As Integer, ByRef Barea As Byte)
        Dim T As Integer
        RowFnd = True : ComFnd = True
        Posost(0) = Prtkin.Kposost(I, 0)
        Posost(1) = Prtkin.Kposost(I, 1)
        Barea = Prtkin.Kbarea(I)
        EarMhtr = New String("0"c, 9 - Len(Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, I * 10 + 1, 9)))) & Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, I * 10 + 1, 9))
        Select Case Prtkin.Kapod
            Case 0 : K = 0
            Case 1 : K = 3
            Case 2 : K = 2
            Case 3 : K = 4
            Case 6 : K = 10
            Case 8 : K = 1
        End Select
        T = 0
        If Prtkin.Kapod <> 8 Then
            ' Each of the six KdtAsth values is divided by 10 and rounded before summing. For
            ' example, six values of 30 give T=18.
            T = RoundNum(Prtkin.KdtAsth(0) / 10, 0) + RoundNum(Prtkin.KdtAsth(1) / 10, 0) + RoundNum(Prtkin.KdtAsth(2) / 10, 0) + RoundNum(Prtkin.KdtAsth(3) / 10, 0) + RoundNum(Prtkin.KdtAsth(4) / 10, 0) + RoundNum(Prtkin.KdtAsth(5) / 10, 0)
            If T <> 0 Then
                Days(5) = Days(5) + T
                Apods(5) = Apods(5) + Prtkin.Kaxia3 + Prtkin.Kepidoma
                For M = 0 To 28
                    ' Kstype carries one type letter per amount starting at its second character.
                    ' Amounts flagged "Α" are left out of the sum.
                    If Mid(Prtkin.Kstype, M + 2, 1) <> "Α" Then Apods(5) = Apods(5) + Prtkin.Ksposo(M, 1)
                Next M
                ' Column 5 contributions are assigned rather than added, taken from the slot's
                ' second contribution column.
                Eisf(5, 0, 0) = Prtkin.KergazAx(I, 1)
                Eisf(5, 0, 1) = Prtkin.KergodAx(I, 1)
            End If
            ' Days are set only for columns 0 and 10, and the sick-leave days T are subtracted
            ' from them. For example, Kdays=25 with T=3 stores 22.
            If K = 0 Or K = 10 Then Days(K) = Prtkin.Kdays - T
            Apods(K) = Apods(K) + Prtkin.Kmisthos + Prtkin.KprosDoro
            For M = 0 To 28
                If Mid(Prtkin.Kstype, M + 2, 1) <> "Α" Then Apods(K) = Apods(K) + Prtkin.Ksposo(M, 0)
                If M <= 11 Then Apods(7) = Apods(7) + Prtkin.Kaxia(M)
                If M <= 4 Then
                    If Prtkin.KepTakt(M) = 1 Then
                        Apods(K) = Apods(K) + Prtkin.KepidAxia(M)
                    Else
                        Apods(9) = Apods(9) + Prtkin.KepidAxia(M)
                    End If
                End If
            Next M
            Apods(6) = Apods(6) + Prtkin.Kprim
            Apods(8) = Apods(8) + Prtkin.Kisol
            Eisf(K, 0, 0) = Eisf(K, 0, 0) + Prtkin.KergazAx(I, 0)
            Eisf(K, 0, 1) = Eisf(K, 0, 1) + Prtkin.KergodAx(I, 0)
        Else
            Apods(K) = Prtkin.Kanadrom - Prtkin.KanNoEisf
            Eisf(K, 0, 0) = Prtkin.KergazAx(I, 0)
            Eisf(K, 0, 1) = Prtkin.KergodAx(I, 0)
        End If
    End Sub

#End Region
End Class
