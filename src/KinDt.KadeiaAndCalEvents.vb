' Enter and Leave handlers for the form's numeric and date boxes, plus the calendar buttons that
' fill those boxes. On Leave, each box's text is normalised with FixNumTxt or FixDate and compared
' with the value held in Kin. Work happens only when the value differs: LoadFrmToKin copies the
' form into Kin, LbCalcMis recalculates, LoadKinToFrm shows the results, and RecChanged(True)
' marks the record as edited. The Kadeia handler also keeps a leave-day ceiling in MaxAdHm, built
' from the AdHmer, AdHour, EaHmer and EaHour fields, and shows message 127 when Khmeres exceeds
' it. Cal_Click writes the date picked in Lbcalendar into the box chosen by the button index, then
' ends with LoadFrmToKin.
Option Strict Off
Option Explicit On
Partial Public Class KinDt
	Inherits System.Windows.Forms.Form
	'--
	'   Local Vars
	'--
    Dim MaxAdHm As Integer
	'--
	'   Adeia2020
	'--
	Dim AdHmer, AdHour, EaHmer, EaHour As Long

	''' <summary>
	''' WithEvents is needed so the Handles clauses below can bind to these boxes' Enter and Leave
	''' events.
	''' </summary>
	Public WithEvents IgenProyp As System.Windows.Forms.TextBox
	Public WithEvents IapolProyp As System.Windows.Forms.TextBox
	Public WithEvents IyperTekm As System.Windows.Forms.TextBox

    ''' <summary>
    ''' The value is kept in Kin in hundredths, so the text is rounded to two decimals and compared
    ''' after multiplying by 100, e.g. 12.35 gives 1235. Nothing happens while KanaPage is -1.
    ''' </summary>
    Private Sub YepidAxia_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles YepidAxia.Leave
        Dim Index As Short = YepidAxia.GetIndex(eventSender)
        If KanaPage = -1 Then Exit Sub
        FixNumTxt(YepidAxia(Index), 2, True)
        If Not RoundNum(CDbl(YepidAxia(Index).Text) * 100, 0) = Kin.YepidAxia(KanaPage, Index) Then
            ' The lock is set and the results are reloaded only when Kin.Yetos for the current
            ' page is non-zero.
            If Not Kin.Yetos(KanaPage) = 0 Then
                Klockrec.SelectedIndex = 1
                LoadFrmToKin()
                LbCalcMis.LoadResults(Kin)
            End If
            LoadKinToFrm()
            RecChanged(True)
        End If
    End Sub
    ''' <summary>
    ''' Every Enter handler selects the whole text, so the first keystroke replaces the old value.
    ''' </summary>
    Private Sub IgenProyp_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles IgenProyp.Enter
        IgenProyp.SelectionStart = 0
        IgenProyp.SelectionLength = IgenProyp.MaxLength
    End Sub
    Private Sub IgenProyp_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles IgenProyp.Leave
        FixNumTxt(IgenProyp, 0, False)
        If Not Val(IgenProyp.Text) = Kin.IgenProyp Then
            LoadFrmToKin()
            LbCalcMis.CalcMis(Kin, 1, False, True, False)
            LoadKinToFrm()
            RecChanged(True)
        End If
    End Sub

    Private Sub IkladProyp_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles IkladProyp.Enter
        IkladProyp.SelectionStart = 0
        IkladProyp.SelectionLength = IkladProyp.MaxLength
    End Sub
    Private Sub IkladProyp_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles IkladProyp.Leave
        FixNumTxt(IkladProyp, 0, False)
        If Not Val(IkladProyp.Text) = Kin.IkladProyp Then
            LoadFrmToKin()
            ' LoadKinSymb runs after Kin holds the new value and before CalcMis, so the
            ' recalculation sees refreshed symbols.
            LoadKinSymb(Kin, True, True, True, False)
            LbCalcMis.CalcMis(Kin, 1, False, True, False)
            LoadKinToFrm()
            RecChanged(True)
        End If
    End Sub
    Private Sub IapolProyp_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles IapolProyp.Enter
        IapolProyp.SelectionStart = 0
        IapolProyp.SelectionLength = IapolProyp.MaxLength
    End Sub
    Private Sub IapolProyp_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles IapolProyp.Leave
        FixNumTxt(IapolProyp, 0, False)
        If Not Val(IapolProyp.Text) = Kin.IapolProyp Then
            LoadFrmToKin()
            LoadKinSymb(Kin, True, True, True, False)
            LbCalcMis.CalcMis(Kin, 1, False, True, False)
            LoadKinToFrm()
            RecChanged(True)
        End If
    End Sub
    Private Sub IsumDays_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles IsumDays.Enter
        IsumDays.SelectionStart = 0
        IsumDays.SelectionLength = IsumDays.MaxLength
    End Sub
    ''' <summary>
    ''' A change of IsumDays reselects which "Μ" position in Kstype is marked in Ksepid.
    ''' </summary>
    Private Sub IsumDays_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles IsumDays.Leave
        Dim I, J, HX As Short
        Dim HEp As String
        FixNumTxt(IsumDays, 0, False)
        If Not Val(IsumDays.Text) = Kin.IsumDays Then
            LoadFrmToKin()
            LoadKinSymb(Kin, True, True, True, False)
            ' First, each "Μ" position in Ksepid is reset to "0", so at most one is marked after
            ' the next loop.
            For I = 28 To 1 Step -1
                If Mid(Kin.Kstype, I, 1) = "Μ" Then Mid(Kin.Ksepid, I, 1) = "0"
            Next
            ' Scans from position 28 down, so the highest position that qualifies wins. Mid is
            ' 1-based and KsymbEpiLekt is 0-based, hence I - 1.
            For I = 28 To 1 Step -1
                If Mid(Kin.Kstype, I, 1) = "Μ" Then
                    HX = 0
                    HEp = ""
                    ' Digits within the first 13 characters are joined into HX, and the last "@"
                    ' or "*" is kept in HEp. For example, "A12@" gives HX 12 and HEp "@".
                    For J = 1 To 13
                        If (Mid(Kin.KsymbEpiLekt(I - 1), J, 1) >= "0" And Mid(Kin.KsymbEpiLekt(I - 1), J, 1) <= "9") Then HX = CShort(HX * 10 + Val(Mid(Kin.KsymbEpiLekt(I - 1), J, 1)))
                        If Mid(Kin.KsymbEpiLekt(I - 1), J, 1) = "@" Or Mid(Kin.KsymbEpiLekt(I - 1), J, 1) = "*" Then HEp = Mid(Kin.KsymbEpiLekt(I - 1), J, 1)
                    Next
                    ' HX must not exceed IsumDays / 300: with IsumDays 3600 the limit is 12. A "@"
                    ' entry needs RstRslt field 19 = 1, a "*" entry needs 0, and an unmarked entry
                    ' always passes.
                    If HX <= Kin.IsumDays / 300 And (HEp = "" Or (HEp = "@" And RstRslt.Fields(19).Value = 1) Or (HEp = "*" And RstRslt.Fields(19).Value = 0)) Then
                        Mid(Kin.Ksepid, I, 1) = "1" : Exit For
                    End If
                End If
            Next
            LbCalcMis.CalcMis(Kin, 1, False, True, False)
            LoadKinToFrm()
            RecChanged(True)
        End If
    End Sub
    Private Sub IyperTekm_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles IyperTekm.Enter
        IyperTekm.SelectionStart = 0
        IyperTekm.SelectionLength = IyperTekm.MaxLength
    End Sub
    Private Sub IyperTekm_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles IyperTekm.Leave
        ' Like YepidAxia, this value is compared in hundredths.
        FixNumTxt(IyperTekm, 2, False)
        If Not RoundNum(CDbl(IyperTekm.Text) * 100, 0) = Kin.IyperTekm Then
            LoadFrmToKin()
            LbCalcMis.CalcMis(Kin, 1, False, True, False)
            LoadKinToFrm()
            RecChanged(True)
        End If
    End Sub
    Private Sub Kadeia_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Kadeia.Enter
        Dim Index As Short = Kadeia.GetIndex(eventSender)
        Kadeia(Index).SelectionStart = 0
        Kadeia(Index).SelectionLength = Kadeia(Index).MaxLength
    End Sub
    Private Sub Kadeia_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Kadeia.Leave
        Dim HAns As String
        Dim Index As Short = Kadeia.GetIndex(eventSender)
        HAns = Trim(Kadeia(Index).Text)
        If Not HAns = "" And Not FixDate(HAns) Then HAns = ""
        Kadeia(Index).Text = HAns
        ' Indexes 1, 3 and 5 close the period opened by the previous index. An end date earlier
        ' than its start is cleared, e.g. start 10/05/2021 with end 01/05/2021.
        If Index = 1 Or Index = 3 Or Index = 5 Then
            If IsDate(Kadeia(Index - 1).Text) And IsDate(Kadeia(Index).Text) Then
                If CDate(Kadeia(Index - 1).Text) > CDate(Kadeia(Index).Text) Then
                    Kadeia(Index).Text = ""
                End If
            End If
        End If
        Dim hHmeres, hHour As Long
        Dim hDaysA, hDaysE As Integer
        ' The stored date is held as ddMMyyyy text.
        If Not Format(Kadeia(Index).Text, "ddMMyyyy") = Trim(Kin.Kadeia(Index)) Then
            LoadFrmToKin()
            ' With Kapod 0 no calculation runs; the form is only reloaded and marked changed.
            If Not Kin.Kapod = 0 Then
                ' Leave and working days are recounted when IergMonth is above 100, or when
                ' Ketos/Kmonth differ from the year (characters 1-4) and month (5-6) of
                ' Iapoxorisi(0).
                If Kin.IergMonth > 100 Or (Kin.IergMonth <= 100 And (Not Kin.Ketos = Val(Mid(Kin.Iapoxorisi(0), 1, 4)) Or Not Kin.Kmonth = Val(Mid(Kin.Iapoxorisi(0), 5, 2)))) Then
                    LbCalcMis.CalcHmAdeias(Kin, False, True, Hmeres)
                    LbCalcMis.CalcHmErg(Kin)
                End If
                ' The ceiling is computed only while MaxAdHm is 0; later edits reuse it. The last
                ' CalcDays argument is True unless Ketos is 2021 and GlComp.Cadia20 is non-zero.
                If MaxAdHm = 0 Then
                    CalcAdia20()
                    LbCalcMis.CalcDays(Kin, hDaysA, hDaysE, True, False, True, True, False, True, Not Kin.Ketos = 2021 Or GlComp.Cadia20 = 0, False)
                    ' Only Kapod 3, 4, 6 and 7 rebuild Khmeres. The old days and hours are saved
                    ' first so the hours can be rescaled.
                    If Kin.Kapod = 3 Or Kin.Kapod = 4 Or Kin.Kapod = 6 Or Kin.Kapod = 7 Then
                        hHmeres = Kin.Khmeres : hHour = Kin.Khour
                        If Not Kin.Kapod = 3 Then
                            If AdHmer <> 0 Then
                                ' The days found by CalcDays get a factor of 1.2 when Ipenth is
                                ' set. For example, AdHmer 20 with hDaysA 5 gives 26, and with
                                ' AdHmer 0 Khmeres is left as it was.
                                Kin.Khmeres = AdHmer + hDaysA * IIf(Kin.Ipenth, 1.2, 1)
                                If Kin.Khmeres < 0 Then
                                    Kin.Khmeres = 0 : Kin.Khour = 0
                                End If
                            End If
                        End If
                        If Kin.Kapod = 3 Then
                            If EaHmer <> 0 Then
                                ' Kapod 3 uses EaHmer and applies no factor.
                                Kin.Khmeres = EaHmer + hDaysA
                                If Kin.Khmeres < 0 Then
                                    Kin.Khmeres = 0 : Kin.Khour = 0
                                End If
                            End If
                        End If
                        ' Hours scale with the change in days: 20 days and 160 hours becoming 26
                        ' days gives 208 hours. With no previous days, the AdHour/AdHmer or
                        ' EaHour/EaHmer ratio is used instead.
                        If hHmeres <> 0 Then
                            Kin.Khour = hHour * (Kin.Khmeres / hHmeres)
                        Else
                            If Kin.Kapod = 3 Then
                                If EaHmer <> 0 Then
                                    Kin.Khour = EaHour * (Kin.Khmeres / EaHmer)
                                End If
                            Else
                                If AdHmer <> 0 Then
                                    Kin.Khour = AdHour * (Kin.Khmeres / AdHmer)
                                End If
                            End If
                        End If
                        ' Only Kapod 4, 6 and 7 store the ceiling. After Kapod 3, MaxAdHm stays 0
                        ' and is recomputed on the next change.
                        If Kin.Kapod = 4 Or Kin.Kapod = 6 Or Kin.Kapod = 7 Then MaxAdHm = Kin.Khmeres
                        If MaxAdHm < 0 Then MaxAdHm = 0
                    End If
                End If
                ' The message does not stop the handler; CalcMis still runs.
                If Kin.Khmeres > MaxAdHm Then
                    ErrMess(127, "", "", 0)
                End If
                LbCalcMis.CalcMis(Kin, 1, False, True, False)
            End If
            LoadKinToFrm()
            RecChanged(True)
        End If
    End Sub
    Private Sub Kefap_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Kefap.Enter
        Dim Index As Short = Kefap.GetIndex(eventSender)
        Kefap(Index).SelectionStart = 0
        Kefap(Index).SelectionLength = Kefap(Index).MaxLength
    End Sub
    Private Sub Kefap_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Kefap.Leave
        Dim Index As Short = Kefap.GetIndex(eventSender)
        Dim HAns As String
        HAns = Trim(Kefap(Index).Text)
        If Not HAns = "" And Not FixDate(HAns) Then HAns = ""
        Kefap(Index).Text = HAns
        ' The normalised text is compared directly with the text stored in Kin.
        If Kefap.Item(Index).Text <> Kin.Kefap(Index) Then
            LoadFrmToKin()
            LbCalcMis.CalcMis(Kin, 1, False, True, False)
            LoadKinToFrm()
            RecChanged(True)
        End If
    End Sub
    Private Sub KasthDt_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles KasthDt.Enter
        Dim Index As Short = KasthDt.GetIndex(eventSender)
        KasthDt(Index).SelectionStart = 0
        KasthDt(Index).SelectionLength = KasthDt(Index).MaxLength
    End Sub
    Private Sub KasthDt_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles KasthDt.Leave
        Dim Index As Short = KasthDt.GetIndex(eventSender)
        Dim HAns As String = Trim(KasthDt(Index).Text)
        If Not HAns = "" And Not FixDate(HAns) Then HAns = ""
        If Not HAns = "" Then
            ' Characters 4-5 hold the month and 7-10 the year of the fixed date. A date whose
            ' year is above Ketos, or whose year equals Ketos and month is above Kmonth, is cleared.
            If Val(Mid(HAns, 7, 4)) > Val(Ketos.Text) Or (Val(Mid(HAns, 7, 4)) = Val(Ketos.Text) And Val(Mid(HAns, 4, 2)) > Val(Kmonth.Text)) Then HAns = ""
        End If
        KasthDt(Index).Text = HAns
        ' Characters 1-2, 4-5 and 7-10 rebuild the ddMMyyyy form, e.g. "05/03/2021" becomes
        ' "05032021".
        If Mid(KasthDt(Index).Text, 1, 2) & Mid(KasthDt(Index).Text, 4, 2) & Mid(KasthDt(Index).Text, 7, 4) <> Kin.KasthDt(Index) Then
            LoadFrmToKin()
            ' Days are recounted from this date only when IcalcType is 0; CalcMis runs in every
            ' case.
            If Kin.IcalcType = 0 Then
                LbCalcMis.CalcHmAsth(Kin, Index, True)
                LbCalcMis.CalcHmErg(Kin)
            End If
            LbCalcMis.CalcMis(Kin, 1, False, True, False)
            LoadKinToFrm()
            RecChanged(True)
        End If
    End Sub
    Private Sub IsymbStart_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles IsymbStart.Enter
        IsymbStart.SelectionStart = 0
        IsymbStart.SelectionLength = IsymbStart.MaxLength
    End Sub
    Private Sub IsymbStart_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles IsymbStart.Leave
        Dim HAns As String = Trim(IsymbStart.Text)
        If Not HAns = "" And Not FixDate(HAns) Then HAns = ""
        IsymbStart.Text = HAns
        ' Kin holds this date in the same text form as the box.
        If Not IsymbStart.Text = Kin.IsymbStart Then
            LoadFrmToKin()
            LbCalcMis.CalcMis(Kin, 1, False, True, False)
            LoadKinToFrm()
            RecChanged(True)
        End If
    End Sub
    Private Sub Aapo_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Aapo.Enter
        Dim Index As Short = Aapo.GetIndex(eventSender)
        Aapo(Index).SelectionStart = 0
        Aapo(Index).SelectionLength = Aapo(Index).MaxLength
    End Sub
    Private Sub Aapo_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Aapo.Leave
        Dim Index As Short = Aapo.GetIndex(eventSender)
        Dim HAns As String
        HAns = Trim(Aapo(Index).Text)
        If Not HAns = "" And Not FixDate(HAns) Then HAns = ""
        Aapo(Index).Text = HAns
        ' The box index is offset by KapdPage to reach the matching entry in Kin.Aapo. This
        ' handler sets the lock and copies the form into Kin but runs no recalculation; Aeos_Leave
        ' below does the same.
        If Aapo.Item(Index).Text <> Kin.Aapo(KapdPage + Index) Then
            KlockApd.SelectedIndex = 1
            LoadFrmToKin()
            RecChanged(True)
        End If
    End Sub
    Private Sub Aeos_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Aeos.Enter
        Dim Index As Short = Aeos.GetIndex(eventSender)
        Aeos(Index).SelectionStart = 0
        Aeos(Index).SelectionLength = Aeos(Index).MaxLength
    End Sub
    Private Sub Aeos_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Aeos.Leave
        Dim Index As Short = Aeos.GetIndex(eventSender)
        Dim HAns As String
        HAns = Trim(Aeos(Index).Text)
        If Not HAns = "" And Not FixDate(HAns) Then HAns = ""
        Aeos(Index).Text = HAns
        If Aeos.Item(Index).Text <> Kin.Aeos(KapdPage + Index) Then
            KlockApd.SelectedIndex = 1
            LoadFrmToKin()
            RecChanged(True)
        End If
    End Sub
    ''' <summary>
    ''' Button index maps to a box: 0 is IsymbStart, 1-6 are Kadeia(0-5), 7-8 are Kefap(0-1), 9-20
    ''' are KasthDt(0-11), 21-23 are Aapo(0-2) and 24-26 are Aeos(0-2). A disabled box ends the
    ''' handler before the dialog opens, which also skips the final LoadFrmToKin.
    ''' </summary>
    Private Sub Cal_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Cal.Click
        Dim Index As Short = Cal.GetIndex(eventSender)
        Select Case Index
            Case 0
                If IsymbStart.Enabled = False Then Exit Sub
                Lbcalendar.ShowDialog()
                ' Wdate is read only after ShowDialog returns.
                IsymbStart.Text = Wdate
                Imk(0).Focus()
            Case 1, 2, 3, 4, 5, 6
                If Kadeia(Index - 1).Enabled = False Then Exit Sub
                Lbcalendar.ShowDialog()
                Kadeia(Index - 1).Text = Wdate
                ' The Leave handler is called directly so the picked date is validated and
                ' recalculated at once.
                Kadeia_Leave(Kadeia.Item(Index - 1), New System.EventArgs())
                If Index <= 5 Then
                    Kadeia(Index).Focus()
                Else
                    If Kefap(0).Enabled = True Then
                        Kefap(0).Focus()
                    Else
                        KepidCod(0).Focus()
                    End If
                End If
            Case 7, 8
                If Kefap(Index - 7).Enabled = False Then Exit Sub
                Lbcalendar.ShowDialog()
                Kefap(Index - 7).Text = Wdate
                Kefap(Index - 7).Focus()
                If Index = 7 Then
                    Kefap(1).Focus()
                Else
                    KinTab.SelectedIndex = 1
                End If
            Case 9, 10, 11, 12, 13, 14, 15, 16, 17, 18, 19, 20
                If KasthDt(Index - 9).Enabled = False Then Exit Sub
                Lbcalendar.ShowDialog()
                KasthDt(Index - 9).Text = Wdate
                KasthDt_Leave(KasthDt.Item(Index - 9), New System.EventArgs())
                KasthDt(Index - 9).Focus()
                ' After a start date, focus moves to its end date (Index - 8). After an end date,
                ' it moves to KflAsth((Index - 10) \ 2), e.g. Index 12 goes to KflAsth(1).
                Select Case Index
                    Case 9, 11, 13, 15, 17, 19
                        KasthDt(Index - 8).Focus()
                    Case Else
                        KflAsth((Index - 10) \ 2).Focus()
                End Select
            Case 21, 22, 23
                If Aapo(Index - 21).Enabled = False Then Exit Sub
                Lbcalendar.ShowDialog()
                Aapo(Index - 21).Text = Wdate
                Aeos(Index - 21).Focus()
            Case 24, 25, 26
                If Aeos(Index - 24).Enabled = False Then Exit Sub
                Lbcalendar.ShowDialog()
                Aeos(Index - 24).Text = Wdate
                Aeos(Index - 24).Focus()
                ' Aeos buttons 24 and 25 move focus to ApdType(1) and ApdType(2); button 26 wraps
                ' to ApdType(0).
                If Index < 26 Then
                    ApdType(Index - 23).Focus()
                Else
                    ApdType(0).Focus()
                End If
        End Select
        ' This copies dates that no Leave handler was called for, such as IsymbStart, Kefap, Aapo
        ' and Aeos, into Kin.
        LoadFrmToKin()
    End Sub
End Class
