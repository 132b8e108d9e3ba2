' Builds and runs one month's query of Kins rows joined to employee, company and branch data, then
' hands the matching records to GetKins_PrtIKA for printing. The caller supplies the open-able
' recordset, the running totals and the print state by reference, and this routine resets the
' per-run state first. Filters come from form controls, or from a prebuilt SqlComp clause when one
' is set. When PopSelected is 1, the same recordset is walked a second time with PopSelected set
' to 3.
Option Strict Off
Option Explicit On

Imports ADODB
Partial Public Class PrtTam
    Inherits System.Windows.Forms.Form

    Private Sub FixOneKat_PrtIKA(ByRef RowFnd() As Boolean, ByRef Ocomp As String, ByRef Oypo As String,
                               ByRef RstRslt As ADODB.Recordset, ByRef Opaket As String,
                               ByRef Oapod As Byte, ByRef LinNo As Short, ByRef Sums() As Integer,
                               ByRef Mon As Byte, ByRef Esums() As Integer, ByRef Stam As String,
                               ByRef Prtkin As Lbprog.Kinrec, ByRef Tcod() As String,
                               ByRef Tpers() As String, ByRef Tnum() As Byte, ByRef Sdasth As Integer,
                               ByRef Sdays As Integer, ByRef Tsum() As Integer, ByRef OneFnd As Boolean,
                               ByRef Prt As Lbprint, ByRef Snum As Integer, ByRef K As Byte,
                               ByRef L As Byte, ByRef Aa As Short)

        ' Clears the carried-over company, branch and package keys and the line counter so each
        ' call starts fresh. Oapod 255 lies outside every Kapod value the query can return (0–9).
        Ocomp = ""
        Oypo = ""
        Opaket = ""
        Oapod = 255
        LinNo = 0
        RowFnd(0) = False
        RowFnd(1) = False
        ' Sums holds nine entries (0–8), and all of them are zeroed.
        For I = 0 To 8
            Sums(I) = 0
        Next I

        Sql = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod,Kins.Kypo,Ergaz.Eepon,Ergaz.Eonoma," &
        "Ergaz.EariMhtr,Ergaz.EariMhtr1,EsynErg,Company.Ctpte,Company.Codos,Company.Cpolh,Company.Cthlef,(Select Cline From Codes Where Ccode='01'+Ergaz.Eeidik) As Eidik,Ypo.Yaddr,Ypo.Ycity,Ypo.Ythl," &
        "Company.Cepon,Company.CeidComp,Company.Yepon,Company.Yonoma,Company.Cedra,Company.CafmTayf,Company.Camt From ((Kins Inner Join Ergaz On Ergaz.Ccode=Kins.Ccode And Ergaz.Ecode=Kins.Ecode)" &
        " Inner Join Company On Company.Ccode=Kins.Ccode) Inner Join Ypo On Ypo.Ccode=Kins.Ccode And Ypo.Ycode=Kins.Kypo" &
        " Where Kins.OthPrg=0 And Rtrim(Kins.KtamCod)<>'' And EypalOrom In (0,1,2,3,4,6) And Ergaz.Eapd=1 And Kins.Kapod In (0,1,2,3,6,8" & IIf(KatEisf.CheckState = System.Windows.Forms.CheckState.Unchecked, ",9)", ")") & " And Kins.Ketos = " & Val(Etos.Text) & " And Kins.Kmonth = " & Mon
        If Oikodom.CheckState = System.Windows.Forms.CheckState.Unchecked Then Sql = Sql & " And Kins.Koikodom=0"
        ' A non-empty SqlComp replaces all of the company, branch and employee range filters
        ' below.
        If SqlComp = "" Then
            ' And binds tighter than Or, so the ten-asterisk check applies only together with the
            ' third test. Single quotes are doubled so the values stay inside the SQL literals.
            If Trim$(C(0)) <> "" Or Trim$(C(1)) <> "" Or Trim$(C(2)) <> "" And C(2) <> New String("*"c, 10) Then
                Sql = Sql & " And Kins.Ccode>='" & Replace(C(0), "'", "''") & "' And Kins.Ccode<='" & Replace(C(1), "'", "''") & "'"
                If Ccode(2).Text <> New String("*"c, 10) Then Sql = Sql & " And Kins.Ccode Like '" & Replace(C(2), "'", "''") & "'"
                ' The branch range is applied only inside the company-filter block.
                If Trim$(Y(0)) <> "" Or Trim$(Y(1)) <> "" Or Trim$(Y(2)) <> "" Then
                    Sql = Sql & " And Kins.Kypo>='" & Replace(Y(0), "'", "''") & "' And Kins.Kypo<='" & Replace(Y(1), "'", "''") & "'"
                    If Ycode(2).Text <> StrDup(4, "*") Then Sql = Sql & " And Kins.Kypo Like '" & Replace(Y(2), "'", "''") & "'"
                End If
            End If
            If Trim$(E(0)) <> "" Or Trim$(E(1)) <> "" Or Trim$(E(2)) <> "" And E(2) <> New String("*"c, 10) Then
                Sql = Sql & " And Kins.Ecode>='" & Replace(E(0), "'", "''") & "' And Kins.Ecode<='" & Replace(E(1), "'", "''") & "'"
                If Ecode(2).Text <> New String("*"c, 10) Then Sql = Sql & " And Kins.Ecode Like '" & Replace(E(2), "'", "''") & "'"
            End If
        Else
            Sql = Sql & SqlComp
        End If
        ' SelectedIndex 9 adds no Kapod filter; any other index is used directly as the Kapod
        ' value.
        If Apod.SelectedIndex <> 9 Then Sql = Sql & " And Kapod=" & Apod.SelectedIndex
        ' When SumYpo is checked, Kypo is left out of the sort, so rows are not ordered by branch.
        If SumYpo.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            Sql = Sql & " Order By Kins.Ccode,Kins.Kapod,Kins.Kypo,Ergaz.Eeee,Ergaz.Eepon"
        Else
            Sql = Sql & " Order By Kins.Ccode,Kins.Kapod,Ergaz.Eeee,Ergaz.Eepon"
        End If

        ' A static cursor gives a real RecordCount; a forward-only cursor reports -1.
        RstRslt.Open(Sql, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
        If RstRslt.RecordCount > 0 Then
            GetKins_PrtIKA(Oypo, Ocomp, RstRslt, Oapod, Sums, Esums, Stam, Prtkin, Tcod,
                            Tpers, Tnum, Sdasth, Sdays, Tsum, RowFnd, Opaket, LinNo, OneFnd,
                            Prt, Snum, K, Mon, L, Aa)
            ' The second pass reuses the same recordset and the totals left by the first pass.
            If PopSelected = 1 Then               'ΣΤΗΝ ΕΠΙΛΟΓΗ ΤΥΠΩΣΗ ΟΜΑΔΙΚΑ ΚΑΤΗΓΟΡΙΑ
                PopSelected = 3
                GetKins_PrtIKA(Oypo, Ocomp, RstRslt, Oapod, Sums, Esums, Stam, Prtkin, Tcod,
                            Tpers, Tnum, Sdasth, Sdays, Tsum, RowFnd, Opaket, LinNo, OneFnd,
                            Prt, Snum, K, Mon, L, Aa)
            End If
        End If
        ' Closing lets the caller reopen the same Recordset object on the next call.
        RstRslt.Close()
    End Sub

End Class
