' Loads the employee rows for the selected company, marks whether each already has a movement
' record for the year, month and Kapod chosen on the form, and fills the form from the current
' row. LoadResSet builds and opens the query into AdoRslt and can jump to an employee whose codes
' are held in Lbprog.Gcode(16). It then hands control to LoadData. LoadData resets per-record
' state, copies the period into Kin and chooses insert or update mode. It then calls LoadErgaz and
' FixLocks. ShowData, ShowLabels and ShowErgMess reformat the form's text boxes and labels and
' show employee reminders.
Option Strict Off
Option Explicit On
Imports ADODB
Partial Public Class KinDt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Page counter that LoadData resets to zero each time a record is loaded.
    ''' </summary>
    Dim Ksymbpage As Short

    Private Sub LoadResSet()
        ' Resume Next lets every failing statement be skipped, such as Close on a recordset that
        ' is not open, so LoadData is still reached.
        On Error GoTo error_Renamed
        AdoRslt.Close()
        ' The correlated subquery returns Kapod from Kins for the same company and employee codes
        ' and the form's period. It yields NULL when no movement exists, and LoadData reads that
        ' as field 3. CLng(Val()) turns text that is not numeric into 0, so only numbers reach the
        ' SQL.
        Dim sqlcomm As String = "Select Ergaz.Ccode,Ergaz.Ecode,Ergaz.Eperiod,(Select Kapod From Kins Where Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode And Ketos=" & CLng(Val(Ketos.Text)) & " And Kmonth=" & CLng(Val(Kmonth.Text)) & " And Kapod=" & CStr(Kapod.SelectedIndex) & ") As Apod,Ergaz.Eoikodom,Ergaz.EdtAlod,EypalOrom,Ekad From Ergaz"
        If Lbmodule.Scomp <> "" Then
            ' Quotes are doubled so the value stays inside one SQL literal. The Eypo filter is
            ' nested here, so it is applied only when a company filter is present.
            sqlcomm &= " Where Ergaz.Ccode='" & Replace(Lbmodule.Scomp, "'", "''") & "'"
            If Trim(YpoSel) <> "" Then
                sqlcomm &= " And Eypo='" & Replace(YpoSel, "'", "''") & "'"
            End If
        End If

        ' Any ErgSrt value other than 0, 1 or 2 adds no Order By, so the rows come back in
        ' whatever order the database returns them.
        Select Case Lbmodule.ErgSrt
            Case 0
                sqlcomm &= " Order By Ergaz.Ccode,Ergaz.Eafm"
            Case 1
                sqlcomm &= " Order By Ergaz.Ccode,Ergaz.Eepon"
            Case 2
                sqlcomm &= " Order By Ergaz.Ccode,Ergaz.Ecode"
        End Select
        ' A keyset cursor gives a usable RecordCount and supports MoveFirst and MoveNext.
        ' Read-only locking means this recordset is never used for writing.
        AdoRslt.Open(sqlcomm, Lbmodule.MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)

        If AdoRslt.RecordCount > 0 Then
            AdoRslt.MoveFirst()
            ' Gcode(16) packs the company code in characters 1-10 and the employee code in 11-20,
            ' and both are trimmed before comparison. When nothing matches, the scan ends at EOF,
            ' and LoadData then shows error 18 and clears the form.
            If Lbprog.Gcode(16) <> "" Then
                Do
                    If Trim(AdoRslt.Fields(0).Value) = Trim(Mid(Lbprog.Gcode(16), 1, 10)) And Trim(AdoRslt.Fields(1).Value) = Trim(Mid(Lbprog.Gcode(16), 11, 10)) Then
                        Exit Do
                    End If
                    AdoRslt.MoveNext()
                Loop While Not AdoRslt.EOF
                ' Cleared after one use, so later reloads start at the first row instead of
                ' seeking again.
                Lbprog.Gcode(16) = ""
            End If
        End If
        ' Called even for an empty result, because LoadData is what reports the empty case and
        ' clears the form.
        LoadData(True, True)
        On Error GoTo 0
        Exit Sub
error_Renamed:
        Resume Next
    End Sub

    ''' <summary>
    ''' Both flags are only passed on to GetErgaz.
    ''' </summary>
    Private Sub LoadData(ByRef CheckApol As Boolean, ByRef GetNext As Boolean)
        ' Paging, trace and day counters are reset first, so nothing from the previous employee
        ' carries over into the new one.
        LbCalcMis.MaxDays = 0
        Ksymbpage = 0
        KanaPage = -1
        KapdPage = 0
        LbCalcMis.Trace(0) = ""
        LbCalcMis.Trace(1) = ""
        LbCalcMis.Trace(2) = ""
        LbCalcMis.Trace(3) = ""
        LbCalcMis.Trace(4) = ""
        LbCalcMis.Trace(5) = ""
        LbCalcMis.Trace(6) = ""
        LbCalcMis.Trace(7) = ""
        LbCalcMis.Trace(8) = ""
        LbCalcMis.Trace(9) = ""
        LbCalcMis.Trace(10) = ""
        LbCalcMis.Trace(11) = ""
        LbCalcMis.Trace(12) = ""
        ' Kin gets the same year, month and Kapod that LoadResSet put into the subquery, so the
        ' mode decided below matches the saved record.
        Kin.Ketos = Val(Ketos.Text)
        Kin.Kmonth = Val(Kmonth.Text)
        Kin.Kapod = Kapod.SelectedIndex

        ' GetErgaz runs only on a valid row. The position is tested again afterwards, so an empty
        ' set or a cursor past either end ends in error 18 and ClrAll.
        If Not (AdoRslt.EOF Or AdoRslt.BOF) And AdoRslt.RecordCount > 0 Then GetErgaz(CheckApol, GetNext)
        If (AdoRslt.EOF Or AdoRslt.BOF) Then
            Lbmodule.ErrMess(18)
            ClrAll()
            Exit Sub
        End If
        ' A NULL Apod means no Kins row exists, so the form enters insert mode: Ergasia(16)=1,
        ' yellow warning (QBColor 14) and delete disabled. Otherwise it enters update mode: 2,
        ' light green (QBColor 10) and delete enabled.
        If IsDBNull(AdoRslt.Fields(3).Value) = True Then
            Lbprog.Ergasia(16) = 1
            SaveBut.Text = "Εισαγωγή"
            WarnLbl.Text = "Νέα Εγγραφή"
            WarnLbl.BackColor = System.Drawing.ColorTranslator.FromOle(QBColor(14))
            DelBut.Enabled = False
        Else
            Lbprog.Ergasia(16) = 2
            SaveBut.Text = "Μεταβολή"
            WarnLbl.Text = "Υπάρχουσα Εγγραφή"
            WarnLbl.BackColor = System.Drawing.ColorTranslator.FromOle(QBColor(10))
            DelBut.Enabled = True
        End If

        Ccode.Text = AdoRslt.Fields(0).Value
        Kin.Ccode = Ccode.Text
        ' The company data is loaded before Ecode is filled from the row.
        Lbprog.LoadFrmComp(Me, Ccode.Text, Cepon.Text)

        Ecode.Text = AdoRslt.Fields(1).Value
        Kin.Ecode = Ecode.Text

        ' The subset code and its description are added to the caption only when a YpoSel filter
        ' is active.
        Text = SaveBut.Text & " Κινήσεων Εργαζομένων" & IIf(Trim(YpoSel) <> "", " - (Υποκ.:" & Trim(Kin.Kypo) & " " & Kin.KypoLekt & ")", "")
        If ShowMess Then

            ' Warning 86 appears when the period is at or before either the global lock or the
            ' company lock. That means an earlier year, or the same year with a month at or below
            ' the lock month. ShowMess is cleared afterwards, so the warning appears only once.
            If (Kin.Ketos < Lbprog.GlParam.LockEtos Or (Kin.Ketos = Lbprog.GlParam.LockEtos And Kin.Kmonth <= Lbprog.GlParam.LockMon)) Or ((Kin.Ketos < Lbprog.GlComp.ClockEtos Or (Kin.Ketos = Lbprog.GlComp.ClockEtos And Kin.Kmonth <= Lbprog.GlComp.ClockMon))) Then Lbmodule.ErrMess(86)
            ShowMess = False
        End If
        LoadErgaz()
        FixLocks()
    End Sub

    ''' <summary>
    ''' Normalises the form's text boxes after values are filled. FixNumTxt is given the number of
    ''' decimals. Date text that FixDate rejects is blanked.
    ''' </summary>
    Private Sub ShowData()
        Dim j As Short
        ' One loop covers control arrays of different sizes: 30 for Ksposo, 18 for Ysapod, then
        ' 12, 6, 5, 4, 3 and 2. The j guards keep each index in range. For example, j=15 touches
        ' only Ksposo and Ysapod.
        For j = 0 To 29
            Lbmodule.FixNumTxt(Ksposo(j), 2)
            If j <= 11 Then
                Lbmodule.FixNumTxt(Khours(j), 2, False)
                Lbmodule.FixNumTxt(Kaxia(j), 2)
                Lbmodule.FixNumTxt(Yaxia(j), 2)
                Dim strtxt As String = Trim(KasthDt(j).Text)
                ' Blank dates are kept as they are. Only text that is not blank and fails FixDate
                ' is replaced by an empty string.
                If strtxt <> "" And Lbmodule.FixDate(strtxt) = False Then strtxt = ""
                KasthDt(j).Text = strtxt
            End If
            If j <= 11 Then
                Lbmodule.FixNumTxt(KergazAx1(j), 2)
                Lbmodule.FixNumTxt(KergazAx2(j), 2)
                Lbmodule.FixNumTxt(KergodAx1(j), 2)
                Lbmodule.FixNumTxt(KergodAx2(j), 2)
                Lbmodule.FixNumTxt(YergazAx(j), 2)
                Lbmodule.FixNumTxt(YergodAx(j), 2)
                Lbmodule.FixNumTxt(KposAxia1(j), 2)
                Lbmodule.FixNumTxt(KposAxia2(j), 2)
            End If
            If j <= 4 Then
                Lbmodule.FixNumTxt(KepidAxia(j), 2)
                Lbmodule.FixNumTxt(IepidAxia(j), 2)
                Lbmodule.FixNumTxt(YepidAxia(j), 2)
            End If
            If j <= 3 Then
                Lbmodule.FixNumTxt(KhoursSyn(j), 2, False)
                Lbmodule.FixNumTxt(Kprokat(j), 2)
            End If
            If j <= 5 Then
                Lbmodule.FixNumTxt(KdtAsth(j), 1, False)
                Lbmodule.FixNumTxt(KhrAsth(j), 1, False)
                Lbmodule.FixNumTxt(KprAsth(j), 1, False)
                Dim strtxt As String = Trim(Kadeia(j).Text)
                If strtxt <> "" And Lbmodule.FixDate(strtxt) = False Then strtxt = ""
                Kadeia(j).Text = strtxt

            End If
            If j <= 2 Then
                Lbmodule.FixNumTxt(Adays(j), 0, False)
                Lbmodule.FixNumTxt(Akyriak(j), 0, False)
                Lbmodule.FixNumTxt(Ahmer(j), 2)
                Lbmodule.FixNumTxt(Aapod(j), 2)
                Lbmodule.FixNumTxt(AergazAx(j), 2)
                Lbmodule.FixNumTxt(AergodAx(j), 2)
                Lbmodule.FixNumTxt(Aeee(j), 2)
                Lbmodule.FixNumTxt(Amee(j), 2)
                Lbmodule.FixNumTxt(Apos(j), 0, False)
                Dim strtxt As String = Trim(Aapo(j).Text)
                If strtxt <> "" And Lbmodule.FixDate(strtxt) = False Then strtxt = ""
                Aapo(j).Text = strtxt
                strtxt = Trim(Aeos(j).Text)
                If strtxt <> "" And Lbmodule.FixDate(strtxt) = False Then strtxt = ""
                Aeos(j).Text = strtxt
            End If

            If j <= 17 Then Lbmodule.FixNumTxt(Ysapod(j), 2)
            If j <= 1 Then
                Dim strtxt As String = Trim(Kefap(j).Text)
                If strtxt <> "" And Lbmodule.FixDate(strtxt) = False Then strtxt = ""
                Kefap(j).Text = strtxt
                Lbmodule.FixNumTxt(Kmee(j), 2)
            End If
        Next j

        Lbmodule.FixNumTxt(Ysposo, 2)
        Lbmodule.FixNumTxt(Khmeres, 3, False)
        Lbmodule.FixNumTxt(Khour, 3, False)
        Lbmodule.FixNumTxt(Kdays, 0, False)
        Lbmodule.FixNumTxt(Kkyriak, 0, False)
        Lbmodule.FixNumTxt(KdieHours, 2, False)
        Lbmodule.FixNumTxt(Kepidoma, 2)
        Lbmodule.FixNumTxt(Kdaneio, 2)
        Lbmodule.FixNumTxt(Kanadrom, 2)
        Lbmodule.FixNumTxt(KeisfAll, 2)
        Lbmodule.FixNumTxt(KanNoEisf, 2)
        Lbmodule.FixNumTxt(KanStEt, 0, False)
        Lbmodule.FixNumTxt(KanStMon, 0, False)
        Lbmodule.FixNumTxt(KanEndEt, 0, False)
        Lbmodule.FixNumTxt(KanEndMon, 0, False)
        Lbmodule.FixNumTxt(Kprim, 2)
        Lbmodule.FixNumTxt(KprStEt, 0, False)
        Lbmodule.FixNumTxt(KprStMon, 0, False)
        Lbmodule.FixNumTxt(KprEndEt, 0, False)
        Lbmodule.FixNumTxt(KprEndMon, 0, False)
        Lbmodule.FixNumTxt(Kisol, 2)
        Lbmodule.FixNumTxt(KisStEt, 0, False)
        Lbmodule.FixNumTxt(KisStMon, 0, False)
        Lbmodule.FixNumTxt(KisEndEt, 0, False)
        Lbmodule.FixNumTxt(KisEndMon, 0, False)
        Lbmodule.FixNumTxt(KeggHm, 1, False)
        Lbmodule.FixNumTxt(KeggHours, 1, False)
        Lbmodule.FixNumTxt(Kmisthos, 2)
        Lbmodule.FixNumTxt(Kaxia3, 2)
        Lbmodule.FixNumTxt(KprosDoro, 2)
        Lbmodule.FixNumTxt(Keee, 2)
        Lbmodule.FixNumTxt(Korom, 2, False)
        Lbmodule.FixNumTxt(KepidAx, 2)
        Lbmodule.FixNumTxt(KergazXart, 2)
        Lbmodule.FixNumTxt(KergodXart, 2)
        Lbmodule.FixNumTxt(KergazOga, 2)
        Lbmodule.FixNumTxt(KergodOga, 2)
        Lbmodule.FixNumTxt(Kfmy(0), 2)
        Lbmodule.FixNumTxt(Kfmy(1), 2)
        Lbmodule.FixNumTxt(Ksetos, 0, False)
        Lbmodule.FixNumTxt(Ksmon, 0, False)
        Lbmodule.FixNumTxt(Imk(0), 0, False)
        Lbmodule.FixNumTxt(Imk(1), 0, False)
        Lbmodule.FixNumTxt(Ymisthos, 2)
        Lbmodule.FixNumTxt(Yfmy, 2)
        Lbmodule.FixNumTxt(Yaxia3, 2)
        Lbmodule.FixNumTxt(YprosDoro, 2)
        Lbmodule.FixNumTxt(Yeee, 2)
        Lbmodule.FixNumTxt(IasfKlash, 0, False)
        Lbmodule.FixNumTxt(Itekna, 0, False)
        Lbmodule.FixNumTxt(IsyntFmy, 2, False)
        Lbmodule.FixNumTxt(IasfHm, 0, False)
        Lbmodule.FixNumTxt(IgenProyp, 0, False)
        Lbmodule.FixNumTxt(IkladProyp, 0, False)
        Lbmodule.FixNumTxt(IapolProyp, 0, False)
        Lbmodule.FixNumTxt(IsumDays, 0, False)
        Lbmodule.FixNumTxt(IyperTekm, 2)

        ' The start date gets the same treatment as the date arrays in the loop: it is blanked if
        ' it is not blank and FixDate rejects it.
        Dim strt As String = Trim(IsymbStart.Text)
        If strt <> "" And Lbmodule.FixDate(strt) = False Then strt = ""
        IsymbStart.Text = strt

    End Sub

    ''' <summary>
    ''' Kin amounts are handled as integer hundredths, so the sums are divided by 100 before
    ''' formatting. For example, 1250 + 3000 becomes 42.5.
    ''' </summary>
    Private Sub ShowLabels()
        Dim LMoir(1) As Integer
        Dim j As Short
        LMoir(0) = 0
        LMoir(1) = 0
        Lbmodule.FixNumLbl(Iklash, 2, 6, False)
        For j = 0 To 17
            If j <= 11 Then
                ' Both columns of the first 12 rows are totalled, separately for the Kergaz and
                ' Kergod amounts.
                LMoir(0) = LMoir(0) + Kin.KergazAx(j, 0) + Kin.KergazAx(j, 1)
                LMoir(1) = LMoir(1) + Kin.KergodAx(j, 0) + Kin.KergodAx(j, 1)
            End If

            ' Rows 0-17 of the Ys label arrays are formatted inside the same loop.
            Lbmodule.FixNumLbl(YsErgazAx(j), 2, 10, True)
            Lbmodule.FixNumLbl(YsErgodAx(j), 2, 10, True)
        Next
        KergazAx.Text = LMoir(0) / 100
        Lbmodule.FixNumLbl(KergazAx, 2, 10, True)
        KergodAx.Text = LMoir(1) / 100
        Lbmodule.FixNumLbl(KergodAx, 2, 10, True)
        ' Adds the two Kfmy parts and converts from hundredths in the same way.
        Ksfmy.Text = (Kin.Kfmy(0) + Kin.Kfmy(1)) / 100
        Lbmodule.FixNumLbl(Ksfmy, 2, 10, True)
        Lbmodule.FixNumLbl(Kapodoxes, 2, 10, True)
        Lbmodule.FixNumLbl(Kforol, 2, 10, True)
        Lbmodule.FixNumLbl(Kkrathseis, 2, 10, True)
        Lbmodule.FixNumLbl(Kplhroteo, 2, 10, True)

    End Sub

    ''' <summary>
    ''' Field 36 is a free-text reminder shown whenever it is not blank. Field 34 is shown only when
    ''' characters 3-4 of field 35 equal Kin.Kmonth and characters 5-8 equal Kin.Ketos.
    ''' </summary>
    Private Sub ShowErgMess()
        If Trim(RstRslt.Fields(36).Value) <> "" Then
            MsgBox(RstRslt.Fields(36).Value, MsgBoxStyle.Information, "Υπενθύμηση εργαζομένου")
        End If
        If Val(Mid(RstRslt.Fields(35).Value, 3, 2)) = Kin.Kmonth And Val(Mid(RstRslt.Fields(35).Value, 5, 4)) = Kin.Ketos And Trim(RstRslt.Fields(35).Value) <> "" Then
            MsgBox(RstRslt.Fields(34).Value, MsgBoxStyle.Information, "Υπενθύμιση εργαζομένου")
        End If


    End Sub
End Class
