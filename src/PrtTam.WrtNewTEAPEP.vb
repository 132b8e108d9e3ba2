' Builds one fund's contribution export files for the chosen year and month. WrtNewTEAPEP reads
' payroll rows sorted by company and employee, and SumOne_WrtNewTEAPEP accumulates each employee's
' fund amounts. WrtOne_WrtNewTEAPEP writes those totals when the employee or company changes. Each
' company gets three XML files whose names are built from its employer number for the fund.
' WrtOne_WrtOldTEAPEP and Transfer_WrtOldTEAPEP instead print pipe-delimited lines to file 1 and
' then close it. All of them share the class fields Lin, Wstr, Sql, FlExtName and TamPos, and the
' file numbers 1 to 3.
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.VisualBasic.Compatibility
Imports System.Windows.Forms
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Core

Partial Public Class PrtTam
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Splits one employee's contributions across slot rows and prints one line per non-empty slot.
    ''' Amounts are in hundredths. Posost(0) and Posost(1) are per-million rates for the two shares,
    ''' so share = base * rate / 1000000.
    ''' </summary>
    Private Sub WrtOne_WrtOldTEAPEP(ByRef Posost() As Integer, ByRef Prtkin As Lbprog.Kinrec, ByRef RstRslt As ADODB.Recordset, ByRef EarMhtr As String, ByRef Days() As Short, ByRef Apods(,) As Integer, ByRef Eisf(,) As Integer, ByRef M As Byte)
        Dim J As Short
        Dim Ypoloip As Integer

        ' The caller has already moved past this employee's rows, so the cursor steps back one row
        ' (or to the last row at EOF) for the duration of the write and is moved forward again at
        ' the end.
        If RstRslt.EOF Then
            RstRslt.MoveLast()
        Else
            RstRslt.MovePrevious()
        End If
        ' The total held in slot 0 is the pool that the loop below hands out to slots 0 and 6 to 9
        ' in order.
        Ypoloip = Eisf(0, 0) + Eisf(0, 1)
        If Posost(0) + Posost(1) <> 0 Then
            For M = 2 To 5
                ' Recovers the base from the contributions. With rates 100000+50000 and
                ' contributions of 1500, the base is 1500*1000000/150000 = 10000.
                Apods(M, 1) = RoundNum((Eisf(M, 0) + Eisf(M, 1)) * (1000000 / (Posost(0) + Posost(1))), 0)
                ' A recomputed base within 5 hundredths of the stored one is taken as rounding
                ' noise, and the stored base is kept.
                If Math.Abs(Apods(M, 0) - Apods(M, 1)) <= 5 Then Apods(M, 1) = Apods(M, 0)
            Next M
        End If
        For M = 0 To 9
            ' Only slot 0 and slots 6 to 9 that have a stored base take part in the allocation.
            If Apods(M, 0) = 0 Or (M <> 0 And M < 6) Then Continue For
            ' With a stored base of 100000, rates 100000+50000 and a pool of 15000, the slot needs
            ' 15000 and fits. It gets shares 10000 and 5000, and the pool drops to 0.
            If CDbl(Apods(M, 0)) * (Posost(0) + Posost(1)) / 1000000 <= Ypoloip Then
                Apods(M, 1) = Apods(M, 0)
                Eisf(M, 0) = RoundNum(Apods(M, 0) * (Posost(0) / 1000000), 0)
                Eisf(M, 1) = RoundNum(Apods(M, 0) * (Posost(1) / 1000000), 0)
                Ypoloip = Ypoloip - Eisf(M, 0) - Eisf(M, 1)
            Else
                ' The first slot that does not fit gets a base derived from whatever pool remains.
                ' Later slots are then left untouched.
                Apods(M, 1) = RoundNum(Ypoloip * (1000000 / (Posost(0) + Posost(1))), 0)
                If Math.Abs(Apods(M, 0) - Apods(M, 1)) <= 5 Then Apods(M, 1) = Apods(M, 0)
                Eisf(M, 0) = RoundNum(Apods(M, 1) * (Posost(0) / 1000000), 0)
                Eisf(M, 1) = RoundNum(Apods(M, 1) * (Posost(1) / 1000000), 0)
                Exit For
            End If
        Next M
        Lin = ""
        For M = 0 To 9
            If Eisf(M, 0) + Eisf(M, 1) = 0 Then Continue For
            ' Line layout: the last 5 characters of the employer number, a slot code, days, a
            ' date, two bases, two shares, their total, then a field for slot 1 only.
            Lin = VB.Right(EarMhtr, 5) & "|"
            Select Case M
                Case 0
                    Lin = Lin & "01|"
                Case 1
                    Lin = Lin & "05|"
                Case 2
                    Lin = Lin & "04|"
                Case 3
                    Lin = Lin & "02|"
                Case 4
                    Lin = Lin & "03|"
                Case 6
                    Lin = Lin & "09|"
                Case 7
                    Lin = Lin & "16|"
                Case 8
                    Lin = Lin & "07|"
                Case 9
                    Lin = Lin & "13|"
            End Select
            ' Days are zero-padded to 3 digits, so 7 becomes 007.
            Wstr = Format(Days(M), "##0")
            If Len(Wstr) < 3 Then Wstr = New String("0", 3 - Len(Wstr)) & Wstr
            Lin = Lin & Wstr & "|"
            ' The date is always the 1st of the payroll month, with a two-digit month and year.
            Lin = Lin & "01/" & IIf(Prtkin.kmonth <= 9, "0" & Prtkin.kmonth, CStr(Prtkin.kmonth)) & "/" & VB.Right(Prtkin.ketos, 2) & "|"
            ' Hundredths become a two-decimal value left-padded with zeros to 8 characters, so
            ' 12345 becomes 00123.45.
            Wstr = Format(Math.Round(Apods(M, 0) / 100, 2), "########0.00")
            If Len(Wstr) < 8 Then Wstr = New String("0", 8 - Len(Wstr)) & Wstr
            Lin = Lin & Wstr & "|"
            Wstr = Format(Math.Round(Apods(M, 1) / 100, 2), "########0.00")
            If Len(Wstr) < 8 Then Wstr = New String("0", 8 - Len(Wstr)) & Wstr
            Lin = Lin & Wstr & "|"
            Wstr = Format(Math.Round(Eisf(M, 0) / 100, 2), "########0.00")
            If Len(Wstr) < 8 Then Wstr = New String("0", 8 - Len(Wstr)) & Wstr
            Lin = Lin & Wstr & "|"
            Wstr = Format(Math.Round(Eisf(M, 1) / 100, 2), "########0.00")
            If Len(Wstr) < 8 Then Wstr = New String("0", 8 - Len(Wstr)) & Wstr
            Lin = Lin & Wstr & "|"
            Wstr = Format(Math.Round((Eisf(M, 0) + Eisf(M, 1)) / 100, 2), "########0.00")
            If Len(Wstr) < 8 Then Wstr = New String("0", 8 - Len(Wstr)) & Wstr
            Lin = Lin & Wstr & "|"
            ' Only slot 1 carries the two kanmon values as NN-NN.
            If M = 1 Then Lin = Lin & IIf(Prtkin.kanmon(0) <= 9, "0" & Prtkin.kanmon(0), CStr(Prtkin.kanmon(0))) & "-" & IIf(Prtkin.kanmon(1) <= 9, "0" & Prtkin.kanmon(1), CStr(Prtkin.kanmon(1)))
            Lin = Lin & "|"
            ' Every comma, such as a locale decimal separator, becomes a dot.
            Do While True
                J = InStr(1, Lin, ",")
                If J = 0 Then Exit Do
                Mid(Lin, J, 1) = "."
            Loop
            PrintLine(1, Lin)
        Next M
        ' Slots are cleared so the next employee starts from zero.
        For M = 0 To 9
            Days(M) = 0
            Apods(M, 0) = 0
            Apods(M, 1) = 0
            Eisf(M, 0) = 0
            Eisf(M, 1) = 0
        Next M
        ' Restores the cursor position that the caller expects.
        RstRslt.MoveNext()
    End Sub
    ''' <summary>
    ''' Ends the old-format output by closing file 1, clearing the found flag and showing message
    ''' 43.
    ''' </summary>
    Private Sub Transfer_WrtOldTEAPEP(ByRef ComFnd As Boolean)
        FileClose(1)
        ComFnd = False
        ErrMess(43, "", "", 0)
    End Sub
    ''' <summary>
    ''' Returns str with a space put before each character, so "AB" gives " A B". The byte array is
    ''' not used.
    ''' </summary>
    Private Function ConvertToUTF16(ByVal str As String) As String
        Dim bytes As Byte() = System.Text.Encoding.Unicode.GetBytes(str)
        Dim strOut As String
        For I = 1 To Len(str)
            strOut = strOut + " " + Mid(str, I, 1)
        Next
        ConvertToUTF16 = strOut
    End Function
    ''' <summary>
    ''' Main driver: queries the month's payroll rows, groups them by company and employee, and
    ''' writes the fund files for each company.
    ''' </summary>
    Private Sub WrtNewTEAPEP()
        Dim Kr As New Lbprog.Kinrec
        Dim Artype As Byte
        Dim EarMhtr As String
        Dim SumSif As Integer
        Dim RstAno As New ADODB.Recordset
        Dim LinArtxt(2) As String
        Dim Ccodes(99) As String
        Dim Ycodes(99) As String
        Dim Cnors(99) As Byte
        Dim Yanors(99) As Integer
        Dim LastEcode As String
        Dim M As Byte
        Dim J As Byte
        Dim LastCcode As String
        Dim SumCnt As Integer
        Dim OneYpk As Boolean
        Dim Anor As Integer
        Dim ComFnd As Boolean
        Dim KanP() As Integer = New Integer(1) {}
        Dim Days(6) As Short
        Dim Posotos(6) As Integer
        Dim Apodho(6) As Integer
        Dim Eisfer(6, 1) As Integer
        Dim Mnainio(6) As Byte
        Dim Posost(14, 1) As Integer
        Dim PosParT(3) As Short
        Dim Anarithm(3) As Byte

        Kr.Initialize()
        On Error GoTo Err_
        LinArtxt(0) = Chr(255) & Chr(254)
        LastCcode = ""
        LastEcode = ""
        OneYpk = False
        ComFnd = False
        LinArtxt(1) = Chr(255) & Chr(254)
        LinArtxt(2) = Chr(255) & Chr(254)
        ' Arrays of size 7 are cleared together, and PosParT and Anarithm only for their first 4
        ' entries.
        For I = 0 To 6
            Days(I) = 0
            Posotos(I) = 0
            Apodho(I) = 0
            Eisfer(I, 0) = 0
            Eisfer(I, 1) = 0
            Mnainio(I) = 0
            If I > 3 Then Continue For
            PosParT(I) = 0
            Anarithm(I) = 0
        Next I
        For I = 0 To 14
            Posost(I, 0) = 0
            Posost(I, 1) = 0
        Next I
        SumCnt = 0
        Anor = 0
        KanP(0) = 0
        KanP(1) = 0
        ' Fills the fund code tables, which are searched below for each row's fund slots.
        Call GetTameia(Ccodes, Ycodes, Cnors, Yanors)
        ' The two subqueries take the hire and leave dates of the employee's latest hire record,
        ' by Dpros.
        Sql = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod,Company.Camt,Ergaz.Eafm," &
            "Ergaz.Eamk,Ergaz.EariMhtr,Ergaz.Eepon,Ergaz.Eonoma,Ergaz.EonomPat,Ergaz.EonomMht," &
            "Ergaz.EhmGenDt,Ergaz.Egenos,Ergaz.EoikoKat,Ergaz.Etaft,ErgRest.EekdDat,ErgRest.EekdArxi," &
            "Ergaz.Eodos,Ergaz.Earithm,Ergaz.Etk,Ergaz.Epolh,Ergaz.Ethl1,ErgRest.Eemail," &
            "(Select Top 1 Dpros From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode Order By Dpros Desc) As Pros," &
            "(Select Top 1 Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode Order By Dpros Desc) As Apol " &
            "From ((Kins Inner Join Ergaz On Ergaz.Ccode=Kins.Ccode And Ergaz.Ecode=Kins.Ecode) Inner Join Company On " &
            "Company.Ccode=Kins.Ccode) Left Outer Join ErgRest On ErgRest.Ccode=Ergaz.Ccode And ErgRest.Ecode=Ergaz.Ecode Where Kins.OthPrg=0 And " &
            "Kins.Kapod In (0,1,2,3,6,8) And Kins.Ketos=" & Val(Etos.Text) & " And Kins.Kmonth=" & Val(Mon(0).Text)
        ' With no composed filter, ranges and patterns come from the form. The Kypo filter is
        ' applied only inside the company filter.
        If SqlComp = "" Then
            If Trim(C(0)) <> "" Or Trim(C(1)) <> "" Or Trim(C(2)) <> "" Then
                Sql = Sql & " And Kins.Ccode>='" & Replace(C(0), "'", "''") & "' And Kins.Ccode<='" & Replace(C(1), "'", "''") & "'"
                If Ccode(2).Text <> New String("*", 10) Then Sql = Sql & " And Kins.Ccode Like '" & Replace(C(2), "'", "''") & "'"
                If Trim(Y(0)) <> "" Or Trim(Y(1)) <> "" Or Trim(Y(2)) <> "" Then
                    Sql = Sql & " And Kins.Kypo>='" & Replace(Y(0), "'", "''") & "' And Kins.Kypo<='" & Replace(Y(1), "'", "''") & "'"
                    If Ycode(2).Text <> New String("*", 4) Then Sql = Sql & " And Kins.Kypo Like '" & Replace(Y(2), "'", "''") & "'"
                End If
            End If
            If Trim(E(0)) <> "" Or Trim(E(1)) <> "" Or (Trim(E(2)) <> "" And E(2) <> New String("*", 10)) Then
                Sql = Sql & " And Kins.Ecode>='" & Replace(E(0), "'", "''") & "' And Kins.Ecode<='" & Replace(E(1), "'", "''") & "'"
                If Ecode(2).Text <> New String("*", 10) Then Sql = Sql & " And Kins.Ecode Like '" & Replace(E(2), "'", "''") & "'"
            End If
        Else
            Sql = Sql & SqlComp
        End If
        ' Index 9 of Apod means every Kapod value.
        If Apod.SelectedIndex <> 9 Then Sql = Sql & " And Kapod=" & Apod.SelectedIndex
        ' Sorting by company and then employee is what lets the loop detect group changes by
        ' comparing with the previous row.
        Sql = Sql & " Order By Kins.Ccode,Kins.Ecode"
        RstAno.Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If RstAno.RecordCount > 0 Then
            RstAno.MoveFirst()
            Do
                ' On a change of employee or company, the previous employee's totals are written,
                ' but only if one of that employee's slots matched the fund.
                If LastEcode <> "" And (LastEcode <> RstAno.Fields(1).Value Or LastCcode <> RstAno.Fields(0).Value) And Not Me.TamPos = -1 Then Call WrtOne_WrtNewTEAPEP(LinArtxt, Mnainio, SumSif, KanP, Posotos, Anor, Eisfer, Apodho, PosParT, Anarithm, Posost, SumCnt, RstAno, Artype, Days, EarMhtr, Kr)
                ' TamPos = -1 marks the new employee as having no matching fund slot yet.
                If LastEcode <> RstAno.Fields(1).Value Or LastCcode <> RstAno.Fields(0).Value Then Me.TamPos = -1
                ' Each company's employer number for the fund, for its file name and lines. Camt holds
                ' fixed 24-character slots. Slot M has a 4-character code at M*24+1 and 8 characters
                ' at M*24+5, so M=2 reads 49–52 and 53–60.
                If LastCcode <> RstAno.Fields(0).Value Then
                    EarMhtr = ""
                    For M = 0 To 9
                        If EidTam.Text = Mid(RstAno.Fields(5).Value, M * 24 + 1, 4) Then
                            EarMhtr = Trim(Mid(RstAno.Fields(5).Value, M * 24 + 5, 8))
                            Exit For
                        End If
                    Next M
                End If
                ' New files are started on the first row and at every change of company. The previous
                ' company's files are deleted when it wrote no row, as at the end.
                If LastCcode = "" Or LastCcode <> RstAno.Fields(0).Value Then
                    If LastCcode <> "" Then Call Transfer_WrtNewTEAPEP(LinArtxt, ComFnd)
                    ' The name is the employer number, then the year and two-digit month, then
                    ' _3.xml. For month 3 the middle part is the year followed by 03.
                    FlExtName = "C:\" & EarMhtr & "_" & Etos.Text & IIf(Val(Mon(0).Text) <= 9, "0" & Val(Mon(0).Text), CStr(Val(Mon(0).Text))) & "_3.xml"
                    If Dir(FlExtName, vbNormal) <> "" Then Kill(FlExtName)
                    If Not GetFile(RstAno.Fields(0).Value, "") Then GoTo Close_
                    FileOpen(1, FlExtName, OpenMode.Binary, OpenAccess.Write, OpenShare.LockWrite)
                    ' Position Len-4 is the digit before .xml, so the same name is reused for the
                    ' _4 and _1 files.
                    Mid(FlExtName, Len(FlExtName) - 4, 1) = "4"
                    If Dir(FlExtName, vbNormal) <> "" Then Kill(FlExtName)
                    FileOpen(2, FlExtName, OpenMode.Binary, OpenAccess.Write, OpenShare.LockWrite)
                    Mid(FlExtName, Len(FlExtName) - 4, 1) = "1"
                    If Dir(FlExtName, vbNormal) <> "" Then Kill(FlExtName)
                    FileOpen(3, FlExtName, OpenMode.Binary, OpenAccess.Write, OpenShare.LockWrite)
                    ' Each of the three buffers starts with the XML declaration and its root
                    ' element: master, detail and insured master.
                    LinArtxt(0) = "<?xml version=""1.0"" encoding=""UTF-16LE""?>" & vbNewLine
                    LinArtxt(0) &= "<SalaryContributionsMaster xmlns:xs=""http://www.w3.org/2001/XMLSchema"">" & vbNewLine
                    LinArtxt(1) = "<?xml version=""1.0"" encoding=""UTF-16LE""?>" & vbNewLine
                    LinArtxt(1) &= "<SalaryContributionsDetail xmlns:xs=""http://www.w3.org/2001/XMLSchema"">" & vbNewLine
                    LinArtxt(2) = "<?xml version=""1.0"" encoding=""UTF-16LE""?>" & vbNewLine
                    LinArtxt(2) &= "<InsuredMaster xmlns:xs=""http://www.w3.org/2001/XMLSchema"">" & vbNewLine
                End If
                LastCcode = RstAno.Fields(0).Value
                LastEcode = RstAno.Fields(1).Value
                Kr.Ccode = RstAno.Fields(0).Value
                Kr.Ecode = RstAno.Fields(1).Value
                Kr.ketos = RstAno.Fields(2).Value
                Kr.kmonth = RstAno.Fields(3).Value
                Kr.kapod = RstAno.Fields(4).Value
                ' Loads the full payroll record for the keys just set, including the fund slots
                ' scanned below.
                LoadKinKin(Kr, False, True, True, False, False, False, False, False)
                For I = 0 To 11
                    For J = 0 To 99
                        ' A slot counts when its code is in the fund table, is not blank, and has
                        ' a non-zero sum of the four KergazAx and KergodAx amounts. Exit For
                        ' leaves only the J loop, so every matching slot is summed and TamPos
                        ' keeps the last one.
                        If Kr.KtamCod(I) = Ccodes(J) And Trim(Kr.KtamCod(I)) <> "" And Kr.KergazAx(I, 0) + Kr.KergodAx(I, 0) + Kr.KergazAx(I, 1) + Kr.KergodAx(I, 1) <> 0 Then
                            Me.TamPos = I
                            Call SumOne_WrtNewTEAPEP(OneYpk, ComFnd, Kr, M, Mnainio, Days, SumSif, KanP, Posotos, Anor, Artype, Eisfer, Apodho, PosParT, Anarithm, Posost, SumCnt)
                            Exit For
                        End If
                    Next J
                Next I
                RstAno.MoveNext()
            Loop Until RstAno.EOF
            ' After the last row, the final employee is written in the same way as on a group
            ' change.
            If ComFnd And Me.TamPos <> -1 Then Call WrtOne_WrtNewTEAPEP(LinArtxt, Mnainio, SumSif, KanP, Posotos, Anor, Eisfer, Apodho, PosParT, Anarithm, Posost, SumCnt, RstAno, Artype, Days, EarMhtr, Kr)
            ' Completes the last company's files.
            Call Transfer_WrtNewTEAPEP(LinArtxt, ComFnd)
        End If
        ' When no row was summed at all, files 1 and 2 are closed and message 18 is shown.
        If OneYpk = False Then
            FileClose(1)
            FileClose(2)
            ErrMess(18, "", "", 0)
        End If
        GoTo Close_
' Any runtime error is shown in a message box, and execution resumes at the statement after the
' failing one.
Err_:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        Resume Next
Close_:
        ' Reached on normal completion and when GetFile fails.
        RstAno.Close()
        RstAno = Nothing
        On Error GoTo 0
    End Sub

End Class
