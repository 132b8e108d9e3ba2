' Handles the Enter, DropDown, Leave and SelectedIndexChanged events of the form's combo boxes and
' numeric text boxes, keeping the shared record Kin in step with what the user typed. A typical
' Leave handler first normalizes the text with FixNumTxt, then compares the control's value,
' scaled to the integer form the record stores, with the matching Kin field. Only when they differ
' does it run the fixed sequence LoadFrmToKin, one or more LbCalcMis recalculations, LoadKinToFrm
' and RecChanged(True). The order matters: the record must hold the new input before calculating,
' and the form is refreshed only after the results exist. DropDown handlers clear KeysEnable while
' a list is open, and the matching Leave handlers set it back.
Option Strict Off
Option Explicit On

Imports ADODB
Imports System.Math
Partial Public Class KinDt
    Inherits System.Windows.Forms.Form
#Region "Έλεγχος Αλλαγών"


    ''' <summary>
    ''' Kin.Iprosayx holds the combo's SelectedIndex directly, so leaving without picking a
    ''' different entry recalculates nothing and leaves the record unmarked.
    ''' </summary>
    Private Sub Iprosayx_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Iprosayx.Leave
        KeysEnable = True
        If Iprosayx.SelectedIndex <> Kin.Iprosayx Then
            LoadFrmToKin()
            LbCalcMis.CalcMis(Kin, 1, False, True, False)
            LoadKinToFrm()
            RecChanged(True)
        End If
    End Sub


    ''' <summary>
    ''' KeysEnable stays False while the list is open, so the form's key handling does not act on
    ''' keys used to browse the list; Iekath_Leave turns it back on.
    ''' </summary>
    Private Sub Iekath_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Iekath.DropDown
        KeysEnable = False
    End Sub

    Private Sub Iekath_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Iekath.Leave
        KeysEnable = True
        If Iekath.SelectedIndex <> Kin.Iekath Then
            LoadFrmToKin()
            ' LoadKinRest refreshes the record for the new choice before CalcMis runs, so the
            ' recalculation uses the refreshed values; its second argument is True only when
            ' Lbprog.Ergasia(16) equals 1.
            Lbprog.LoadKinRest(Kin, (Lbprog.Ergasia(16) = 1), False, False, True)
            LbCalcMis.CalcMis(Kin, 1, False, True, False)
            LoadKinToFrm()
            RecChanged(True)
        End If
    End Sub


    Private Sub Iplhres_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Iplhres.DropDown
        KeysEnable = False
    End Sub

    Private Sub Iplhres_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Iplhres.Leave
        KeysEnable = True
        ' Ihours is usable only when IypalOrom is at index 0 to 2 and either Iplhres is at index 0
        ' or IcalcType at index 2; otherwise it is forced to index 0 and locked. The same rule is
        ' repeated in IcalcType_Leave, so the two stay consistent whichever box the user leaves
        ' last.
        If IypalOrom.SelectedIndex <= 2 And (Iplhres.SelectedIndex = 0 Or IcalcType.SelectedIndex = 2) Then
            Ihours.Enabled = True
        Else
            Ihours.SelectedIndex = 0
            Ihours.Enabled = False
        End If
        If Iplhres.SelectedIndex <> Kin.Iplhres Then
            LoadFrmToKin()
            ' CalcHmErg runs before CalcMis so the calculation sees updated figures, then a second
            ' pass follows: CalcHmErg again when IcalcType is at index 0, CalcHmAsf for any other
            ' index.
            LbCalcMis.CalcHmErg(Kin)
            LbCalcMis.CalcMis(Kin, 1, False, True, False)
            If IcalcType.SelectedIndex = 0 Then
                LbCalcMis.CalcHmErg(Kin)
            Else
                LbCalcMis.CalcHmAsf(Kin)
            End If
            LoadKinToFrm()
            RecChanged(True)
        End If
    End Sub


    Private Sub Ifull_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ifull.DropDown
        KeysEnable = False
    End Sub

    Private Sub Ifull_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ifull.Leave
        KeysEnable = True
        ' Index 1 here forces Iweek back to index 0, which Iweek_SelectedIndexChanged also
        ' enforces. It runs before the comparison, so LoadFrmToKin picks up the reset Iweek as
        ' well.
        If Ifull.SelectedIndex = 1 Then Iweek.SelectedIndex = 0
        If Ifull.SelectedIndex <> Kin.Ifull Then
            LoadFrmToKin() : Dim I As Integer, J As Integer
            ' When Kin.Kapod is 5, days are recomputed with CalcDays instead of CalcHmErg, and the
            ' second pass below is skipped for that case.
            If Kin.Kapod = 5 Then LbCalcMis.CalcDays(Kin, I, J, False, False, False, False, False, True, True, False) Else LbCalcMis.CalcHmErg(Kin)
            LbCalcMis.CalcMis(Kin, 1, False, True, False)
            ' This test reads the Kapod combo's index, while the earlier one reads Kin.Kapod; both
            ' are taken after LoadFrmToKin.
            If Kapod.SelectedIndex <> 5 Then
                If IcalcType.SelectedIndex = 0 Then
                    LbCalcMis.CalcHmErg(Kin)
                Else
                    LbCalcMis.CalcHmAsf(Kin)
                End If
            End If
            LoadKinToFrm()
            RecChanged(True)
        End If
    End Sub


    Private Sub Iweek_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Iweek.DropDown
        KeysEnable = False
    End Sub

    Private Sub Iweek_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Iweek.SelectedIndexChanged
        ' Forces Iweek back to index 0 whenever Ifull is at index 1, so no other week choice can
        ' stick while that option is set.
        If Ifull.SelectedIndex = 1 Then Iweek.SelectedIndex = 0
    End Sub

    Private Sub Iweek_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Iweek.Leave
        KeysEnable = True
        If Iweek.SelectedIndex <> Kin.Iweek Then
            LoadFrmToKin() : Dim I As Integer, J As Integer
            ' Unlike Ifull_Leave, there is no CalcHmErg fallback here: only records with Kapod 5
            ' get their days recomputed before CalcMis.
            If Kin.Kapod = 5 Then LbCalcMis.CalcDays(Kin, I, J, False, False, False, False, False, True, True, False)
            LbCalcMis.CalcMis(Kin, 1, False, True, False)
            If Kapod.SelectedIndex <> 5 Then
                If IcalcType.SelectedIndex = 0 Then
                    LbCalcMis.CalcHmErg(Kin)
                Else
                    LbCalcMis.CalcHmAsf(Kin)
                End If
            End If
            LoadKinToFrm()
            RecChanged(True)
        End If
    End Sub


    Private Sub Ihours_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ihours.DropDown
        KeysEnable = False
    End Sub

    Private Sub Ihours_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ihours.SelectedIndexChanged
        ' Any pick is undone back to index 0 while Iplhres is at index 1 and IcalcType is not at
        ' index 2. This matches the enable rule in Iplhres_Leave and IcalcType_Leave.
        If Iplhres.SelectedIndex = 1 And IcalcType.SelectedIndex <> 2 Then Ihours.SelectedIndex = 0
    End Sub

    Private Sub Ihours_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ihours.Leave
        KeysEnable = True
        ' Ihours has no pre-pass; CalcMis runs first and the CalcHmErg or CalcHmAsf pass follows,
        ' chosen by IcalcType as in the other handlers.
        If Ihours.SelectedIndex <> Kin.Ihours Then
            LoadFrmToKin()
            LbCalcMis.CalcMis(Kin, 1, False, True, False)
            If IcalcType.SelectedIndex = 0 Then
                LbCalcMis.CalcHmErg(Kin)
            Else
                LbCalcMis.CalcHmAsf(Kin)
            End If
            LoadKinToFrm()
            RecChanged(True)
        End If
    End Sub

    Private Sub IcalcType_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IcalcType.DropDown
        KeysEnable = False
    End Sub

    Private Sub IcalcType_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IcalcType.Leave
        KeysEnable = True
        If IypalOrom.SelectedIndex <= 2 And (Iplhres.SelectedIndex = 0 Or IcalcType.SelectedIndex = 2) Then
            Ihours.Enabled = True
        Else
            Ihours.SelectedIndex = 0
            Ihours.Enabled = False
        End If
        If IcalcType.SelectedIndex <> Kin.IcalcType Then
            LoadFrmToKin()
            ' Changing the calculation type reinitializes the record with InitMisth, using
            ' RstRslt, before CalcMis. FixLocks then runs before LoadKinToFrm, so the lock state
            ' matches the new type when the form is redrawn.
            InitMisth(Kin, RstRslt, True, True, False)
            LbCalcMis.CalcMis(Kin, 1, False, True, False)
            FixLocks()
            LoadKinToFrm()
            RecChanged(True)
        End If
    End Sub
    Private Sub KepidAxia_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KepidAxia.Enter
        ' KepidAxia is a control array; GetIndex tells which element raised the event, and the
        ' same index selects the matching slot in Kin.KepidAxia.
        Dim Index As Short = KepidAxia.GetIndex(eventSender)
        KepidAxia(Index).SelectionStart = 0
        KepidAxia(Index).SelectionLength = KepidAxia(Index).MaxLength
    End Sub

    Private Sub KepidAxia_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KepidAxia.Leave
        Dim Index As Short = KepidAxia.GetIndex(eventSender)
        FixNumTxt(KepidAxia(Index), 2, True)
        ' The record keeps this amount in hundredths, so the text is multiplied by 100 and rounded
        ' before comparing. For example, "12,34" becomes 1234 under the comma-decimal culture used
        ' in the form's texts.
        If RoundNum(KepidAxia(Index).Text * 100, 0) <> Kin.KepidAxia(Index) Then
            LoadFrmToKin()
            LbCalcMis.CalcMis(Kin, 1, False, True, False)
            LoadKinToFrm()
            RecChanged(True)
        End If
    End Sub

    Private Sub Khmeres_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Khmeres.Enter
        Khmeres.SelectionStart = 0 : Khmeres.SelectionLength = Khmeres.MaxLength
    End Sub

    Private Sub Khmeres_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Khmeres.Leave
        ' A and B are filled by CalcDays. OHmer and OHour keep the record's days and hours from
        ' before the recalculation, so hours can be rescaled in proportion to the new days.
        Dim A As Integer, B As Integer : Dim OHmer As Long, OHour As Long
        Dim NoChanged As Boolean = False
        FixNumTxt(Khmeres, 3, False)
        ' With both Ccode and Ecode blank, the handler stops after normalizing the text; nothing
        ' is recalculated or marked changed.
        If Trim(Ccode.Text) = "" And Trim(Ecode.Text) = "" Then Exit Sub
        ' Typing zero does not store zero unless Kapod is 0, 8 or 9; instead the days are
        ' recomputed. NoChanged forces the final recalculation even when the recomputed value
        ' happens to match the text.
        If Khmeres.Text = 0 And Kin.Kapod <> 0 And Kin.Kapod <> 8 And Kin.Kapod <> 9 Then
            NoChanged = True : CalcAdia20()
            ' CalcAdia20 runs first. The next-to-last CalcDays flag is True unless Kin.Ketos is
            ' 2021 and GlComp.Cadia20 is nonzero.
            LbCalcMis.CalcDays(Kin, A, B, True, False, True, True, False, True, Kin.Ketos <> 2021 Or GlComp.Cadia20 = 0, False)
            If Kin.Kapod = 3 Or Kin.Kapod = 4 Or Kin.Kapod = 6 Or Kin.Kapod = 7 Then
                ' In a single-line If, both assignments after Then depend on AdHmer being nonzero.
                If AdHmer Then Kin.Kadeia(0) = "" : Kin.Kadeia(1) = ""
                OHmer = Kin.Khmeres : OHour = Kin.Khour
                If Kin.Kapod <> 3 And AdHmer Then
                    ' The new days equal AdHmer plus A, with A scaled by 1.2 when Ipenth is set.
                    ' For example, AdHmer 5000 and A 10000 give 17000 with Ipenth set, or 15000
                    ' without.
                    Kin.Khmeres = AdHmer + (A * IIf(Kin.Ipenth, 1.2, 1))
                    ' A negative result clears both days and hours, so neither is left below zero.
                    If Kin.Khmeres < 0 Then Kin.Khmeres = 0 : Kin.Khour = 0
                End If
                ' Kapod 3 starts from EaHmer instead of AdHmer and never applies the 1.2 factor.
                If Kin.Kapod = 3 And EaHmer Then
                    Kin.Khmeres = EaHmer + A
                    If Kin.Khmeres < 0 Then Kin.Khmeres = 0 : Kin.Khour = 0
                End If
                ' Hours keep the old hours-to-days ratio. For example, OHour 40000 and OHmer 5000
                ' with new days 10000 give 80000. If the old days were zero, the ratio comes from
                ' EaHour/EaHmer for Kapod 3 or AdHour/AdHmer otherwise, provided that divisor is
                ' nonzero.
                If OHmer Then
                    Kin.Khour = OHour * (Kin.Khmeres / OHmer)
                Else
                    If Kin.Kapod = 3 Then
                        If EaHmer Then Kin.Khour = EaHour * (Kin.Khmeres / EaHmer)
                    Else
                        If AdHmer Then Kin.Khour = AdHour * (Kin.Khmeres / AdHmer)
                    End If
                End If
            End If
            ' When IypalOrom is 1 and Is4d40h is set, days below 25000 are raised to exactly
            ' 25000, but only when A divided by 1000 equals CountHmerol(Kin).
            If Kin.IypalOrom = 1 And Kin.Is4d40h Then
                If Kin.Khmeres < 25000 Then If A / 1000 = CountHmerol(Kin) Then Kin.Khmeres = 25000
            End If
            ' MaxAdHm follows the recomputed days for Kapod 4, 6 and 7, and is then floored at
            ' zero in every case.
            If Kin.Kapod = 4 Or Kin.Kapod = 6 Or Kin.Kapod = 7 Then MaxAdHm = Kin.Khmeres
            If MaxAdHm < 0 Then MaxAdHm = 0
            ' Writing the record back first puts the computed value in the text box, so the
            ' comparison below sees it.
            LoadKinToFrm()
        End If
        ' Days are stored in thousandths, so the text is scaled by 1000. NoChanged sends the
        ' zero-input path here even when the values already agree.
        If RoundNum(Khmeres.Text * 1000, 0) <> Kin.Khmeres Or NoChanged Then
            ' CalcHmAsf runs before CalcMis, so the calculation uses the adjusted figures.
            LoadFrmToKin() : LbCalcMis.CalcHmAsf(Kin)
            LbCalcMis.CalcMis(Kin, 1, False, True, False)
            LoadKinToFrm() : RecChanged(True)
        End If
    End Sub

    Private Sub Khour_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Khour.Enter
        Khour.SelectionStart = 0 : Khour.SelectionLength = Khour.MaxLength
    End Sub

    Private Sub Khour_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Khour.Leave
        FixNumTxt(Khour, 3, False)
        ' Hours use three decimals and are compared in thousandths, the same scale as Khmeres.
        If RoundNum(Khour.Text * 1000, 0) <> Kin.Khour Then
            LoadFrmToKin() : LbCalcMis.CalcMis(Kin, 1, False, True, False) : LoadKinToFrm() : RecChanged(True)
        End If
    End Sub

    Private Sub Kdays_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Kdays.Enter
        Kdays.SelectionStart = 0 : Kdays.SelectionLength = Kdays.MaxLength
    End Sub

    Private Sub Kdays_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Kdays.Leave
        FixNumTxt(Kdays, 0, False)
        ' Days are whole numbers with no scaling, so Val of the text is compared with Kin.Kdays
        ' directly.
        If Val(Kdays.Text) <> Kin.Kdays Then
            LoadFrmToKin() : LbCalcMis.CalcMis(Kin, 1, False, True, False) : LoadKinToFrm() : RecChanged(True)
        End If
    End Sub

    Private Sub Kkyriak_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Kkyriak.Enter
        Kkyriak.SelectionStart = 0 : Kkyriak.SelectionLength = Kkyriak.MaxLength
    End Sub

    Private Sub Kkyriak_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Kkyriak.Leave
        FixNumTxt(Kkyriak, 0, False)
        ' The text holds a whole number, but the record keeps it times ten. For example, "3" is
        ' compared with a stored 30.
        If Val(Kkyriak.Text) * 10 <> Kin.Kkyriak Then
            LoadFrmToKin() : LbCalcMis.CalcMis(Kin, 1, False, True, False) : LoadKinToFrm() : RecChanged(True)
        End If
    End Sub

    Private Sub KdieHours_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KdieHours.Enter
        KdieHours.SelectionStart = 0 : KdieHours.SelectionLength = KdieHours.MaxLength
    End Sub

    Private Sub KdieHours_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KdieHours.Leave
        FixNumTxt(KdieHours, 2, False)
        ' This value is only copied into the record and marked changed; no calculation runs, so
        ' dependent figures refresh only on a later recalculation.
        If RoundNum(KdieHours.Text * 100, 0) <> Kin.KdieHours Then
            LoadFrmToKin()
            RecChanged(True)
        End If
    End Sub

    Private Sub Khours_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Khours.Enter
        Dim Index As Short = Khours.GetIndex(eventSender)
        Khours(Index).SelectionStart = 0
        Khours(Index).SelectionLength = Khours(Index).MaxLength
    End Sub

    Private Sub Khours_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Khours.Leave
        Dim Index As Short = Khours.GetIndex(eventSender)
        FixNumTxt(Khours(Index), 2, False)
        ' Khours is a control array indexed in parallel with Kin.Khours; each element is compared
        ' in hundredths.
        If RoundNum(Khours(Index).Text * 100, 0) <> Kin.Khours(Index) Then
            LoadFrmToKin()
            LbCalcMis.CalcMis(Kin, 1, False, True, False)
            LoadKinToFrm() : RecChanged(True)
        End If
    End Sub

    Private Sub KhoursSyn_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KhoursSyn.Enter
        Dim Index As Short = KhoursSyn.GetIndex(eventSender)
        KhoursSyn(Index).SelectionStart = 0
        KhoursSyn(Index).SelectionLength = KhoursSyn(Index).MaxLength
    End Sub

    Private Sub KhoursSyn_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KhoursSyn.Leave
        Dim Index As Short = KhoursSyn.GetIndex(eventSender)
        FixNumTxt(KhoursSyn(Index), 2, False)
        ' KhoursSyn works like Khours but against Kin.KhoursSyn.
        If RoundNum(KhoursSyn(Index).Text * 100, 0) <> Kin.KhoursSyn(Index) Then
            LoadFrmToKin()
            LbCalcMis.CalcMis(Kin, 1, False, True, False)
            LoadKinToFrm() : RecChanged(True)
        End If
    End Sub

    Private Sub Kprokat_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Kprokat.Enter
        Dim Index As Short = Kprokat.GetIndex(eventSender)
        Kprokat(Index).SelectionStart = 0
        Kprokat(Index).SelectionLength = Kprokat(Index).MaxLength
    End Sub

    Private Sub Kprokat_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Kprokat.Leave
        Dim Index As Short = Kprokat.GetIndex(eventSender)
        FixNumTxt(Kprokat(Index), 2, True)
        ' A change here reruns only CalcKinSums, not CalcMis, so only the record's totals are
        ' recomputed.
        If RoundNum(Kprokat(Index).Text * 100, 0) <> Kin.Kprokat(Index) Then
            LoadFrmToKin()
            CalcKinSums(Kin)
            LoadKinToFrm() : RecChanged(True)
        End If
    End Sub

    Private Sub Kepidoma_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Kepidoma.Enter
        Kepidoma.SelectionStart = 0 : Kepidoma.SelectionLength = Kepidoma.MaxLength
    End Sub

    Private Sub Kepidoma_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Kepidoma.Leave
        FixNumTxt(Kepidoma, 2, True)
        If RoundNum(Kepidoma.Text * 100, 0) <> Kin.Kepidoma Then
            LoadFrmToKin()
            LbCalcMis.CalcMis(Kin, 1, False, True, False)
            LoadKinToFrm() : RecChanged(True)
        End If
    End Sub

    Private Sub Kdaneio_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Kdaneio.Enter
        Kdaneio.SelectionStart = 0
        Kdaneio.SelectionLength = Kdaneio.MaxLength
    End Sub

    Private Sub Kdaneio_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Kdaneio.Leave
        FixNumTxt(Kdaneio, 2, True)
        ' This amount is shown with two decimals but compared at a scale of ten, unlike the other
        ' two-decimal amounts, which use 100.
        If RoundNum(Kdaneio.Text * 10, 0) <> Kin.Kdaneio Then
            LoadFrmToKin()
            LbCalcMis.CalcMis(Kin, 1, False, True, False) : LoadKinToFrm() : RecChanged(True)
        End If
    End Sub

    Private Sub Kanadrom_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Kanadrom.Enter
        Kanadrom.SelectionStart = 0 : Kanadrom.SelectionLength = Kanadrom.MaxLength
    End Sub

    Private Sub Kanadrom_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Kanadrom.Leave
        FixNumTxt(Kanadrom, 2, True)
        If RoundNum(Kanadrom.Text * 100, 0) <> Kin.Kanadrom Then
            ' AnadrXeir is a form-level flag set before the record is loaded. It stays set and is
            ' passed to every later CalcAPI call, including those in Kprim, Kisol and the range
            ' fields. FixLocks runs last to update which controls are locked.
            AnadrXeir = True : LoadFrmToKin()
            LbCalcMis.CalcAPI(Kin, True, False, AnadrXeir) : LoadKinToFrm() : RecChanged(True) : FixLocks()
        End If
    End Sub

    Private Sub Kprim_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Kprim.Enter
        Kprim.SelectionStart = 0 : Kprim.SelectionLength = Kprim.MaxLength
    End Sub

    Private Sub Kprim_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Kprim.Leave
        FixNumTxt(Kprim, 2, True)
        If RoundNum(Kprim.Text * 100, 0) <> Kin.Kprim Then
            LoadFrmToKin()
            ' When the record has fewer than 25 days and a nonzero amount, the user is asked to
            ' confirm spreading it across months. DefaultButton2 makes No the default, and No
            ' clears the amount.
            If Kin.Kdays < 25 And Kin.Kprim Then
                If MsgBox("Ο μήνας δεν είναι πλήρης, εχει λιγότερες μέρες εργασίας. Να επιμεριστεί το πριμ στους μήνες.", MsgBoxStyle.Information + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then Kin.Kprim = 0
            End If
            ' A nonzero amount gets a default range by filling only empty fields: start and end
            ' year from Ketos, start month 1 and end month Kmonth. A zero amount clears all four,
            ' so no range is left without an amount.
            If Kin.Kprim Then
                If Kin.KprEt(0) = 0 Then Kin.KprEt(0) = Kin.Ketos
                If Kin.KprEt(1) = 0 Then Kin.KprEt(1) = Kin.Ketos
                If Kin.KprMon(0) = 0 Then Kin.KprMon(0) = 1
                If Kin.KprMon(1) = 0 Then Kin.KprMon(1) = Kin.Kmonth
            Else
                Kin.KprEt(0) = 0 : Kin.KprEt(1) = 0
                Kin.KprMon(0) = 0 : Kin.KprMon(1) = 0
            End If
            LbCalcMis.CalcAPI(Kin, True, False, AnadrXeir)
            ' CalcMis runs only when the amount ended up zero; otherwise CalcAPI alone produces
            ' the result.
            If Kin.Kprim = 0 Then LbCalcMis.CalcMis(Kin, 1, False, True, False)
            LoadKinToFrm() : RecChanged(True) : FixLocks()
        End If
    End Sub

    Private Sub Kisol_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Kisol.Enter
        Kisol.SelectionStart = 0 : Kisol.SelectionLength = Kisol.MaxLength
    End Sub

    Private Sub Kisol_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Kisol.Leave
        FixNumTxt(Kisol, 2, True)
        ' A nonzero amount is rejected with ErrMess(128) and reset to "0,00" when the 17th
        ' character of Kin.Period is "0". This check happens before the comparison, so a rejected
        ' entry counts as changed only if the record held a nonzero value.
        If Kisol.Text <> 0 And Mid(Kin.Period, 17, 1) = "0" Then ErrMess(128, "", "", 0) : Kisol.Text = "0,00"
        If RoundNum(Kisol.Text * 100, 0) <> Kin.Kisol Then
            LoadFrmToKin()
            If Kin.Kdays < 25 And Kin.Kisol Then
                If MsgBox("Ο μήνας δεν είναι πλήρης. Να εκτελεστεί ο επιμερισμός", MsgBoxStyle.Information + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then Kin.Kisol = 0
            End If
            If Kin.Kisol Then
                ' The default range here covers months 1 to 12 of the year before Ketos, and again
                ' only empty fields are filled. For example, with Ketos equal to some year Y, the
                ' range becomes months 1 to 12 of Y - 1.
                If Kin.KisEt(0) = 0 Then Kin.KisEt(0) = Kin.Ketos - 1
                If Kin.KisEt(1) = 0 Then Kin.KisEt(1) = Kin.Ketos - 1
                If Kin.KisMon(0) = 0 Then Kin.KisMon(0) = 1
                If Kin.KisMon(1) = 0 Then Kin.KisMon(1) = 12
            Else
                Kin.KisEt(0) = 0 : Kin.KisEt(1) = 0
                Kin.KisMon(0) = 0 : Kin.KisMon(1) = 0
            End If
            LbCalcMis.CalcAPI(Kin, True, False, AnadrXeir)
            ' As with Kprim, CalcMis follows CalcAPI only when the amount was cleared.
            If Kin.Kisol = 0 Then LbCalcMis.CalcMis(Kin, 1, False, True, False)
            LoadKinToFrm() : RecChanged(True) : FixLocks()
        End If
    End Sub

    Private Sub KanStEt_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KanStEt.Enter
        KanStEt.SelectionStart = 0 : KanStEt.SelectionLength = KanStEt.MaxLength
    End Sub

    Private Sub KanStEt_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KanStEt.Leave
        FixNumTxt(KanStEt, 0, False)
        If Val(KanStEt.Text) <> Kin.KanEt(0) Then
            LoadFrmToKin()
            ' These four range fields pass ErgKlash to CalcAPI, while the Kpr and Kis range
            ' handlers pass False in that position.
            LbCalcMis.CalcAPI(Kin, True, ErgKlash, AnadrXeir)
            LoadKinToFrm() : RecChanged(True)
        End If
    End Sub

    Private Sub KanStMon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KanStMon.Enter
        KanStMon.SelectionStart = 0 : KanStMon.SelectionLength = KanStMon.MaxLength
    End Sub

    Private Sub KanStMon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KanStMon.Leave
        FixNumTxt(KanStMon, 0, False)
        ' Months above 12 are replaced with 1; zero is not rejected here.
        If Val(KanStMon.Text) > 12 Then KanStMon.Text = "1"
        If Val(KanStMon.Text) <> Kin.KanMon(0) Then
            LoadFrmToKin()
            LbCalcMis.CalcAPI(Kin, True, ErgKlash, AnadrXeir)
            LoadKinToFrm() : RecChanged(True)
        End If
    End Sub

    Private Sub KanEndEt_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KanEndEt.Enter
        KanEndEt.SelectionStart = 0 : KanEndEt.SelectionLength = KanEndEt.MaxLength
    End Sub

    Private Sub KanEndEt_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KanEndEt.Leave
        FixNumTxt(KanEndEt, 0, False)
        If Val(KanEndEt.Text) <> Kin.KanEt(1) Then
            LoadFrmToKin()
            LbCalcMis.CalcAPI(Kin, True, ErgKlash, AnadrXeir)
            LoadKinToFrm() : RecChanged(True)
        End If
    End Sub

    Private Sub KanEndMon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KanEndMon.Enter
        KanEndMon.SelectionStart = 0 : KanEndMon.SelectionLength = KanEndMon.MaxLength
    End Sub

    Private Sub KanEndMon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KanEndMon.Leave
        FixNumTxt(KanEndMon, 0, False)
        If Val(KanEndMon.Text) > 12 Then KanEndMon.Text = "1"
        If Val(KanEndMon.Text) <> Kin.KanMon(1) Then
            LoadFrmToKin()
            LbCalcMis.CalcAPI(Kin, True, ErgKlash, AnadrXeir)
            LoadKinToFrm() : RecChanged(True)
        End If
    End Sub

    Private Sub KprStEt_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KprStEt.Enter
        KprStEt.SelectionStart = 0 : KprStEt.SelectionLength = KprStEt.MaxLength
    End Sub

    Private Sub KprStEt_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KprStEt.Leave
        FixNumTxt(KprStEt, 0, False)
        If Val(KprStEt.Text) <> Kin.KprEt(0) Then
            LoadFrmToKin()
            ' A start year cannot remain set while Kprim is zero; it is cleared in the record, and
            ' LoadKinToFrm then clears the box as well.
            If Kin.Kprim = 0 And Kin.KprEt(0) Then Kin.KprEt(0) = 0
            LbCalcMis.CalcAPI(Kin, True, False, AnadrXeir)
            LoadKinToFrm() : RecChanged(True)
        End If
    End Sub

    Private Sub KprStMon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KprStMon.Enter
        KprStMon.SelectionStart = 0 : KprStMon.SelectionLength = KprStMon.MaxLength
    End Sub

    Private Sub KprStMon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KprStMon.Leave
        FixNumTxt(KprStMon, 0, False)
        If Val(KprStMon.Text) > 12 Then KprStMon.Text = "1"
        If Val(KprStMon.Text) <> Kin.KprMon(0) Then
            LoadFrmToKin()
            ' Same rule as the start year: without a Kprim amount, the start month is reset to
            ' zero.
            If Kin.Kprim = 0 And Kin.KprMon(0) Then Kin.KprMon(0) = 0
            LbCalcMis.CalcAPI(Kin, True, False, AnadrXeir)
            LoadKinToFrm() : RecChanged(True)
        End If
    End Sub

    Private Sub KprEndEt_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KprEndEt.Enter
        KprEndEt.SelectionStart = 0 : KprEndEt.SelectionLength = KprEndEt.MaxLength
    End Sub

    Private Sub KprEndEt_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KprEndEt.Leave
        FixNumTxt(KprEndEt, 0, False)
        If Val(KprEndEt.Text) <> Kin.KprEt(1) Then
            LoadFrmToKin()
            ' Without a Kprim amount, the end year is cleared.
            If Kin.Kprim = 0 And Kin.KprEt(1) Then Kin.KprEt(1) = 0
            LbCalcMis.CalcAPI(Kin, True, False, AnadrXeir)
            LoadKinToFrm() : RecChanged(True)
        End If
    End Sub

    Private Sub KprEndMon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KprEndMon.Enter
        KprEndMon.SelectionStart = 0 : KprEndMon.SelectionLength = KprEndMon.MaxLength
    End Sub

    Private Sub KprEndMon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KprEndMon.Leave
        FixNumTxt(KprEndMon, 0, False)
        If Val(KprEndMon.Text) > 12 Then KprEndMon.Text = "1"
        If Val(KprEndMon.Text) <> Kin.KprMon(1) Then
            LoadFrmToKin()
            ' Without a Kprim amount, the end month is cleared after the above-12 check.
            If Kin.Kprim = 0 And Kin.KprMon(1) Then Kin.KprMon(1) = 0
            LbCalcMis.CalcAPI(Kin, True, False, AnadrXeir)
            LoadKinToFrm() : RecChanged(True)
        End If
    End Sub

    Private Sub KisStEt_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KisStEt.Enter
        KisStEt.SelectionStart = 0 : KisStEt.SelectionLength = KisStEt.MaxLength
    End Sub

    Private Sub KisStEt_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KisStEt.Leave
        FixNumTxt(KisStEt, 0, False)
        If Val(KisStEt.Text) <> Kin.KisEt(0) Then
            LoadFrmToKin()
            ' The Kis range fields follow the same rule, keyed on Kin.Kisol: no amount means no
            ' range.
            If Kin.Kisol = 0 And Kin.KisEt(0) Then Kin.KisEt(0) = 0
            LbCalcMis.CalcAPI(Kin, True, False, AnadrXeir)
            LoadKinToFrm() : RecChanged(True)
        End If
    End Sub

    Private Sub KisStMon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KisStMon.Enter
        KisStMon.SelectionStart = 0 : KisStMon.SelectionLength = KisStMon.MaxLength
    End Sub

    Private Sub KisStMon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KisStMon.Leave
        FixNumTxt(KisStMon, 0, False)
        If Val(KisStMon.Text) > 12 Then KisStMon.Text = "1"
        If Val(KisStMon.Text) <> Kin.KisMon(0) Then
            LoadFrmToKin()
            ' Without a Kisol amount, the start month is cleared before CalcAPI runs.
            If Kin.Kisol = 0 And Kin.KisMon(0) Then Kin.KisMon(0) = 0
            LbCalcMis.CalcAPI(Kin, True, False, AnadrXeir)
            LoadKinToFrm() : RecChanged(True)
        End If
    End Sub

    ''' <summary>
    ''' Selecting the whole text on entry means typing replaces the old year instead of adding to
    ''' it, as in the other Enter handlers.
    ''' </summary>
    Private Sub KisEndEt_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KisEndEt.Enter
        KisEndEt.SelectionStart = 0 : KisEndEt.SelectionLength = KisEndEt.MaxLength
    End Sub
#End Region
End Class
