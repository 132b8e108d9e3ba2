' Handles keyboard input and combo-box focus changes for the KinDt form, whose fields are spread
' over the pages of the KinTab tab control. KinDt_KeyDown maps Enter, the arrows, PageUp/PageDown,
' Escape and the function keys to field moves, page changes, search forms and button handlers. The
' shared flag KeysEnable is cleared when any combo list opens and set again when the combo loses
' focus, so Up and Down only move between fields while no list is open. Most Leave handlers
' compare the control with the matching Kin field and act only on a change. On a change they call
' LoadFrmToKin, then a recalculation, then LoadKinToFrm, then RecChanged(True).
Imports ADODB
Imports Microsoft.VisualBasic.Compatibility
Partial Public Class KinDt
    Inherits System.Windows.Forms.Form

    Private Sub KinDt_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' KeyCode is reset to 0 for the keys that are consumed here, so the value left in KeyPr at
        ' the end tells other code whether the key was taken.
        Dim KeyCode As Short = eventArgs.KeyCode
        ' The modifier bits sit above bit 16 of KeyData, so integer division by &H10000 gives 1
        ' for Shift, 2 for Control and 4 for Alt, summed for combinations. For example,
        ' Shift+PageDown is &H10022, which gives 1; Control+Shift gives 3 and matches neither
        ' branch below.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Enter
                    eventArgs.Handled = True
                    ' After Lbmodule.KeyDown runs, FindTab brings forward the tab page of
                    ' whichever control is now active, so the focused field stays visible. Enter
                    ' also sets KeysEnable again, which releases arrow navigation after a list was
                    ' used.
                    Call Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    Call FindTab()
                    KeyCode = 0
                    KeysEnable = True
                Case System.Windows.Forms.Keys.Down
                    ' While a combo list is open, KeysEnable is False, so Down is left to the list
                    ' instead of moving to the next field.
                    If KeysEnable Then
                        eventArgs.Handled = True
                        Call Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                        Call FindTab()
                        KeyCode = 0
                    End If
                Case System.Windows.Forms.Keys.Up
                    If KeysEnable Then
                        eventArgs.Handled = True
                        Call Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                        Call FindTab()
                        KeyCode = 0
                    End If
                Case System.Windows.Forms.Keys.PageUp
                    eventArgs.Handled = True
                    If KinTab.SelectedIndex > 0 Then
                        KinTab.SelectedIndex = KinTab.SelectedIndex - 1
                    Else
                        ' PageUp on the first page wraps to the last reachable page. That is
                        ' Count-1 when MasterCode is set, otherwise Count-2, so the final page is
                        ' skipped. With 8 pages and MasterCode False, this lands on index 6.
                        KinTab.SelectedIndex = KinTab.TabPages.Count - IIf(MasterCode, 1, 2)
                    End If
                Case System.Windows.Forms.Keys.PageDown
                    eventArgs.Handled = True
                    ' This uses the same upper bound as PageUp. With 8 pages and MasterCode False,
                    ' PageDown on page 6 wraps to 0.
                    If KinTab.SelectedIndex < (KinTab.TabPages.Count - IIf(MasterCode, 1, 2)) Then
                        KinTab.SelectedIndex = KinTab.SelectedIndex + 1
                    Else
                        KinTab.SelectedIndex = 0
                    End If
                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True
                    ' When Ketos is disabled, Escape abandons the current record and moves to the
                    ' next one. When Ketos is enabled, Escape runs the exit handler instead.
                    If Not Ketos.Enabled Then
                        If DatChng Then
                            ' Answering No returns before KeyPr is updated. The default button is
                            ' No, so pressing Enter at this prompt keeps the record.
                            If MsgBox("Πιθανόν έγιναν αλλαγές στην εγγραφή.Θέλετε να κλείσετε την εργασία;", MsgBoxStyle.Information + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then
                                Exit Sub
                            End If
                            ' DatChng is cleared only after the user confirms, so the change
                            ' prompt does not appear a second time for the same record.
                            DatChng = False
                        End If
                        Call RecChanged(False)
                        Call NextKin_Click(NextKin, New System.EventArgs())

                    Else
                        Call ExitBut_Click(ExitBut, New System.EventArgs())
                    End If
                Case System.Windows.Forms.Keys.F1
                    eventArgs.Handled = True
                    Call LoadHelp()
                Case System.Windows.Forms.Keys.F2
                    eventArgs.Handled = True
                    ' F2 and the F5–F7 keys call the click handlers directly, not through the
                    ' button, so they run even when the button itself is disabled.
                    Call DelBut_Click(DelBut, New System.EventArgs())
                Case System.Windows.Forms.Keys.F3
                    eventArgs.Handled = True
                    ' Only the first 8 characters of the control name are compared. Longer names
                    ' are matched by prefix: IasfKlash becomes IasfKlas and matches the last case.
                    ' Names of 8 characters or fewer must match exactly.
                    Select Case Strings.Left(Me.ActiveControl.Name, 8)
                        Case "Ketos"
                            KinSrch.MdiParent = Main
                            KinSrch.Show()
                        Case "Kmonth"
                            KinSrch.MdiParent = Main
                            KinSrch.Show()
                        Case "Ccode"
                            LbCompSrch.MdiParent = Main
                            LbCompSrch.Show()
                        Case "Ecode"
                            ErgSrch.MdiParent = Main
                            ErgSrch.Show()
                        Case "KepidCod"
                            EpiSrch.MdiParent = Main
                            EpiSrch.Show()
                        Case "Kypo", "YpoEpil"
                            YpoSrch.MdiParent = Main
                            YpoSrch.Show()
                        Case "Iorario" 'ωράριο εργασίας
                            OraSrch.MdiParent = Main
                            OraSrch.Show()
                        Case "Kscode"
                            SymbSrch.MdiParent = Main
                            SymbSrch.Show()
                        Case "Ikad" 'ΚΑΔ εταιρίας
                            KadSrch.MdiParent = Main
                            KadSrch.Show()
                        Case "IkadEid" 'Ειδικότητες ΚΑΔ
                            ' The relation search opens only when Ikad holds a non-blank value,
                            ' and that value is placed in Lbprog.Gcode(6) before the form is
                            ' shown.
                            If Trim(Me.Ikad.Text) <> "" Then
                                Lbprog.Gcode(6) = Me.Ikad.Text
                                KadEidRel.MdiParent = Main
                                KadEidRel.Show()
                            End If
                        Case "IasfKlas"
                            Dim SelData As String
                            Dim SelHead As String
                            Dim SelCode As String
                            ' The choices form one pipe-delimited string, each entry ending in
                            ' "|", including the last. Entries that begin with spaces continue the
                            ' group named on the line before them.
                            SelData = "Κέντρα (χωρίς όργανα)-Μαίτρ|" & _
                                      "                     -Αρχισερβιτόροι|" & _
                                      "                     -Σερβιτόροι|" & _
                                      "                     -Μπάρμαν|" & _
                                      "                     -Βοηθοί Σερβιτόρων|" & _
                                      "                     -Βοηθοί Μπάρμαν|" & _
                                      "                     -Ντισκ Τζόκευ|" & _
                                      "Κέντρα (με όργανα)-Μαίτρ|" & _
                                      "                  -Αρχισερβοτόροι|" & _
                                      "                  -Σερβιτόροι|" & _
                                      "                  -Μπάρμαν|" & _
                                      "                  -Βοηθοί Σερβιτόρων|" & _
                                      "                  -Βοηθοί Μπάρμαν|" & _
                                      "                  -Ντίσκ Τζόκευ|" & _
                                      "                  -Μουσικοί Α|" & _
                                      "                  -Μουσικοί Β|" & _
                                      "                  -Αρτίστες Ασματος|" & _
                                      "                  -Αρτίστες Χορού|" & _
                                      "                  -Διερμηνείς|" & _
                                      "                  -Θυρωροί|" & _
                                      "                  -Ιματιοθήκες|" & _
                                      "                  -Καθαρίστριες|" & _
                                      "Κομμωτές-Κουρείς|" & _
                                      "Μανικιουρίστρες-Πεντικιουρίστες|" & _
                                      "Βοηθοί κουρείων-κομμωτηρίων|" & _
                                      "Παραγωγοί-Πλασιές-Περιοδεύοντες πωλητές|" & _
                                      "Εισπράκτορες γενικά|" & _
                                      "Οδηγοί ΤΑΞΙ (μονοβάρδια)|" & _
                                      "Οδηγοί ΤΑΞΙ (διπλοβάρδια)|" & _
                                      "Οδηγοί φορτοταξί|" & _
                                      "Αχθοφόροι πάσης φύσεως|" & _
                                      "Υπαλληλοι λουτρών|" & _
                                      "Σκοπευτήρια|" & _
                                      "Στιλβωτές-Βαφείς|" & _
                                      "Νεωκόροι-Καθαρίστριες|" & _
                                      "Ταξιθέτες κιν/φων-θεάτρων|" & _
                                      "Φωτοκινησιογράφοι|" & _
                                      "Πίνακας Α-Καπετάνιος,Μηχανικός,Αλιεργάτες|" & _
                                      "Πίνακας Α-Λοιπές ειδικότητες γενικά|" & _
                                      "Πίνακας Α-Μαθητευόμενοι|" & _
                                      "Πίνακας Β-Καπετάνιος,Μηχανικός,Αλιεργάτες|" & _
                                      "Πίνακας Β-Λοιπές ειδικότητες γενικά|" & _
                                      "Πίνακας Β-Μαθητευόμενοι|" & _
                                      "Διανομέας ετοίμων φαγητών|"
                            ' LbScroll is shown before InitScroll positions and fills it.
                            LbScroll.MdiParent = Main
                            LbScroll.Show()
                            ' The position is in twips: the form offset plus the IasfKlash offset,
                            ' moved 500 right and 1000 up. At 15 twips per pixel, a form Left of
                            ' 100 px and a control Left of 200 px give 1500 + 3000 + 500 = 5000.
                            ' CShort raises an overflow if the sum exceeds 32767.
                            Dim Col As Short = CShort(VB6.PixelsToTwipsX(Me.Left) + VB6.PixelsToTwipsX(IasfKlash.Left) + 500)
                            Dim Row As Short = CShort(VB6.PixelsToTwipsY(Me.Top) + VB6.PixelsToTwipsY(IasfKlash.Top) - 1000)
                            LbScroll.InitScroll(Col, Row, "Επιλογή Κλάσης", SelData, False)
                    End Select
                Case System.Windows.Forms.Keys.F5
                    eventArgs.Handled = True
                    CalcYper_Click(CalcYper, New System.EventArgs())


                Case System.Windows.Forms.Keys.F6
                    eventArgs.Handled = True
                    ErgBut_Click(ErgBut, New System.EventArgs())

                Case System.Windows.Forms.Keys.F7
                    eventArgs.Handled = True
                    HmYper_Click(HmYper, New System.EventArgs())

                Case System.Windows.Forms.Keys.F8
                    eventArgs.Handled = True
                    ' F8 does a different job on each page: page 0 runs CloseBut, page 2 runs
                    ' ReCalcBut and page 6 runs ReLoadBut. On any other page, F8 does nothing.
                    If KinTab.SelectedIndex = 0 Then CloseBut_Click(CloseBut, New System.EventArgs())
                    If KinTab.SelectedIndex = 2 Then ReCalcBut_Click(ReCalcBut, New System.EventArgs())
                    If KinTab.SelectedIndex = 6 Then ReLoadBut_Click(ReLoadBut, New System.EventArgs())

                Case System.Windows.Forms.Keys.F10
                    eventArgs.Handled = True
                    If SaveBut.Enabled Then
                        ' Moving focus to SaveBut and pumping messages lets the Leave handler of
                        ' the field being edited run first. Those handlers commit and recalculate
                        ' the edit, so the save includes the last change.
                        SaveBut.Focus()
                        System.Windows.Forms.Application.DoEvents()
                        Call SaveBut_Click(SaveBut, New System.EventArgs())
                    Else
                        ' When saving is disabled, F10 leaves without touching KeyPr.
                        Exit Sub
                    End If
                    KeyCode = 0
            End Select
        End If
        ' ShiftMask equals 1, so this branch takes Shift alone. Combinations with Control or Alt
        ' produce a different quotient and fall through.
        If Shift = VB6.ShiftConstants.ShiftMask Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.PageUp
                    eventArgs.Handled = True
                    If KinTab.SelectedIndex = 0 Then PrevKin_Click(PrevKin, New System.EventArgs())
                    ' Page 3 shows one of two pages held in Ksymbpage on the same controls. The
                    ' current page is loaded into Kin before the toggle and redrawn after it, so
                    ' edits on the page being left are kept. Any nonzero Ksymbpage turns into 0.
                    If KinTab.SelectedIndex = 3 Then
                        Call LoadFrmToKin()
                        If Ksymbpage = 0 Then
                            Ksymbpage = 1
                        Else
                            Ksymbpage = 0
                        End If
                        Call LoadKinToFrm()
                    End If
                    If KinTab.SelectedIndex = 4 Then PrevApd_Click(PrevApd, New System.EventArgs())
                    If KinTab.SelectedIndex = 5 Then PrevAna_Click(PrevAna, New System.EventArgs())

                Case System.Windows.Forms.Keys.PageDown
                    eventArgs.Handled = True
                    If KinTab.SelectedIndex = 0 Then NextKin_Click(NextKin, New System.EventArgs())
                    If KinTab.SelectedIndex = 3 Then
                        Call LoadFrmToKin()
                        If Ksymbpage = 0 Then
                            Ksymbpage = 1
                        Else
                            Ksymbpage = 0
                        End If
                        Call LoadKinToFrm()
                    End If
                    If KinTab.SelectedIndex = 4 Then NextApd_Click(NextApd, New System.EventArgs())
                    If KinTab.SelectedIndex = 5 Then NextAna_Click(NextAna, New System.EventArgs())
            End Select
        End If
        ' KeyPr receives 0 for the consumed Enter, Up, Down and F10 keys, and the raw key code for
        ' all other keys.
        KeyPr = KeyCode
    End Sub

    Private Sub KinDt_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Until On Error GoTo 0, each failing statement is skipped by Resume Next. For example, a
        ' Close on a recordset that fails moves on to the next line instead of stopping the
        ' shutdown.
        On Error GoTo InactiveErrorHandler
        If DatChng Then
            If MsgBox("Πιθανόν έγιναν αλλαγές στην εγγραφή.Θέλετε να κλείσετε την εργασία;", MsgBoxStyle.Information + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then
                ' Cancelling keeps the form open with its recordsets untouched.
                eventArgs.Cancel = True
                Exit Sub
            End If
        End If

        AdoRslt.Close()
        RstRslt.Close()
        CompSel = True
        ' The second status-bar item of the main form is blanked when this form closes.
        Main.StbarArray(0).Items(1).Text = ""
        On Error GoTo 0
        ' These assignments run after error trapping is switched off, so a failure here is no
        ' longer skipped.
        AdoRslt = Nothing
        RstRslt = Nothing
        Exit Sub
InactiveErrorHandler:
        Resume Next
    End Sub

    Private Sub Kscode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Kscode.Leave
        ' Leaving Kscode does work only when its text differs from Kin.Kscode. The symbol data is
        ' reloaded and recalculated, then the form is refreshed and marked changed.
        If Kscode.Text <> Kin.Kscode Then
            Call LoadFrmToKin()
            Call LoadKinSymb(Kin, True, True, True, False)
            Call CalcMis(Kin, 1, False, True, False)
            Call LoadKinToFrm()
            Call RecChanged(True)
        End If
    End Sub

    Private Sub Kspin_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Kspin.Leave
        ' This follows the same sequence as Kscode_Leave, but is triggered by a change to Kspin.
        If Kspin.Text <> Kin.Kspin Then
            Call LoadFrmToKin()
            Call LoadKinSymb(Kin, True, True, True, False)
            Call CalcMis(Kin, 1, False, True, False)
            Call LoadKinToFrm()
            Call RecChanged(True)
        End If
    End Sub

    Private Sub Ksympl_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ksympl.CheckStateChanged
        ' Every state other than Unchecked, including Indeterminate, takes the second caption.
        If Ksympl.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            Ksympl.Text = "Κανονική Α.Π.Δ."
        Else
            Ksympl.Text = "Συμπλ/κή Α.Π.Δ."
        End If
    End Sub

    Private Sub Ktakt_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ktakt.CheckStateChanged
        ' Ktakt is a control array, so the box that raised the event is found by index and
        ' compared with the matching Kin.Ktakt element.
        Dim Index As Short = Ktakt.GetIndex(eventSender)
        If Ktakt.Item(Index).CheckState <> Kin.Ktakt(Index) Then
            Call LoadFrmToKin()
            Call CalcMis(Kin, 1, False, True, False)
            Call LoadKinToFrm()
            Call RecChanged(True)
        End If
    End Sub

    Private Sub Kypo_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Kypo.Enter
        Kypo.SelectionStart = 0
        ' Selecting from 0 for MaxLength characters highlights the whole entry, so typing replaces
        ' it.
        Kypo.SelectionLength = Kypo.MaxLength
    End Sub

    Private Sub Kypo_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Kypo.Leave
        ' Both sides are trimmed, so differences only in leading or trailing spaces do not reload
        ' the data.
        If Trim(Kypo.Text) <> Trim(Kin.Kypo) Then
            Call LoadFrmToKin()
            Call LoadKinYpo(Kin, True)
            Call LoadKinToFrm()
            Call RecChanged(True)
        End If
    End Sub

    ''' <summary>
    ''' Selects the tab page that holds the active control by its TabIndex range. For example, 0–84
    ''' selects page 0, 85–156 page 1, and 424–447 page 7, so TabIndex 200 selects page 2. Negative
    ''' values and values above 447 leave the page unchanged. These bounds must follow the tab order
    ''' set on the form.
    ''' </summary>
    Private Sub FindTab()
        Dim Index As Integer = Me.ActiveControl.TabIndex
        Select Case Index
            Case Is < 0
            Case Is <= 84
                KinTab.SelectedIndex = 0
            Case Is <= 156
                KinTab.SelectedIndex = 1
            Case Is <= 232
                KinTab.SelectedIndex = 2
            Case Is <= 271
                KinTab.SelectedIndex = 3
            Case Is <= 315
                KinTab.SelectedIndex = 4
            Case Is <= 381
                KinTab.SelectedIndex = 5
            Case Is <= 423
                KinTab.SelectedIndex = 6
            Case Is <= 447
                KinTab.SelectedIndex = 7
            Case Else
        End Select
    End Sub


#Region "ApodGroup"

    Private Sub Apdtype_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ApdType.DropDown
        ' Every DropDown handler below turns off arrow-key navigation while the list is open. The
        ' matching Leave handler turns it back on.
        KeysEnable = False
    End Sub

    Private Sub Apdtype_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ApdType.Leave
        Dim Index As Short = ApdType.GetIndex(eventSender)
        KeysEnable = True
        ' On-screen row Index shows record entry KapdPage + Index. With KapdPage 10, row 2 is
        ' compared with Kin.Atype(12).
        If ApdType.Item(Index).SelectedIndex <> Kin.Atype(KapdPage + Index) Then
            ' Picking item 14 clears the whole row. It leaves no type selected, zeroes the numeric
            ' fields, blanks the text fields and resets Aepik to its first item.
            If ApdType.Item(Index).SelectedIndex = 14 Then
                ApdType.Item(Index).SelectedIndex = -1
                Adays.Item(Index).Text = "0"
                Akyriak.Item(Index).Text = "0"
                Ahmer.Item(Index).Text = "0"
                Apaket.Item(Index).Text = ""
                Aepik.Item(Index).SelectedIndex = 0
                Aapod.Item(Index).Text = "0"
                AergazAx.Item(Index).Text = "0"
                AergodAx.Item(Index).Text = "0"
                Aeee.Item(Index).Text = "0"
                Amee.Item(Index).Text = "0"
                Apos.Item(Index).Text = "0"
                Aapo.Item(Index).Text = ""
                Aeos.Item(Index).Text = ""
            End If
            ' Any change to the row sets KlockApd to item 1 before the values are loaded into Kin.
            ' No recalculation follows here.
            KlockApd.SelectedIndex = 1
            Call LoadFrmToKin()
            Call RecChanged(True)
        End If
    End Sub

    Private Sub Aepik_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Aepik.DropDown
        KeysEnable = False
    End Sub

    Private Sub Aepik_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Aepik.Leave
        Dim Index As Short = Aepik.GetIndex(eventSender)
        KeysEnable = True
        If Aepik.Item(Index).SelectedIndex <> Kin.Aepik(KapdPage + Index) Then
            KlockApd.SelectedIndex = 1
            Call LoadFrmToKin()
            Call RecChanged(True)
        End If
    End Sub

    Private Sub Kapod_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Kapod.DropDown
        KeysEnable = False
        ' While open, the list is widened from 2880 to 4200 twips (192 to 280 pixels at 15 twips
        ' per pixel) and drawn above its neighbours. Leave restores the width.
        Kapod.Width = VB6.TwipsToPixelsX(4200)
        Kapod.BringToFront()
    End Sub

    Private Sub Kapod_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Kapod.Leave
        KeysEnable = True
        Kapod.Width = VB6.TwipsToPixelsX(2880)
        If Kapod.SelectedIndex <> Kin.Kapod Then
            ' Item 8 fills the period from January of the Sdate year through the month held in
            ' Kin.Kmonth.
            If Kapod.SelectedIndex = 8 Then
                KanStEt.Text = CStr(Year(Sdate))
                KanEndEt.Text = CStr(Year(Sdate))
                KanStMon.Text = "1"
                KanEndMon.Text = CStr(Kin.Kmonth)
            End If
            ' DoraApol is reset on every change and set only when the user answers Yes. The
            ' question is asked for item 1 outside month 4, or for item 2 outside month 12, where
            ' the month is read from the Kmonth text box.
            DoraApol = False
            If (Kapod.SelectedIndex = 1 And Val(Kmonth.Text) <> 4) Or (Kapod.SelectedIndex = 2 And Val(Kmonth.Text) <> 12) Then
                DoraApol = (MsgBox("Υπολογισμός δώρων ΜΟΝΟ για τους αποχωρήσαντες του μήνα;", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "ΠΡΟΣΟΧΗ") = MsgBoxResult.Yes)
            End If
            Call LoadFrmToKin()
            ' A change here reloads the result set instead of running CalcMis.
            Call LoadResSet()
        End If
        ' HmYper stays enabled only for item 0. This is re-evaluated on every Leave, even without
        ' a change.
        HmYper.Enabled = Kapod.SelectedIndex = 0
    End Sub

#End Region

    Private Sub IactSymb_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IactSymb.DropDown
        KeysEnable = False
    End Sub

    Private Sub IactSymb_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IactSymb.Leave
        KeysEnable = True
        If IactSymb.SelectedIndex <> Kin.IactSymb Then
            Call LoadFrmToKin()
            Call CalcMis(Kin, 1, False, True, False)
            Call LoadKinToFrm()
            Call RecChanged(True)
        End If
    End Sub

    Private Sub Ichild_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ichild.DropDown
        KeysEnable = False
    End Sub

    Private Sub Ichild_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ichild.Leave
        KeysEnable = True
        If Ichild.SelectedIndex <> Kin.Ichild Then
            Call LoadFrmToKin()
            Call CalcMis(Kin, 1, False, True, False)
            Call LoadKinToFrm()
            Call RecChanged(True)
        End If
    End Sub

#Region "Asthenies"

    Private Sub Kcovid_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Kcovid0.DropDown, Kcovid2.DropDown, Kcovid1.DropDown
        KeysEnable = False
    End Sub

    Private Sub Kcovid_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Kcovid0.Leave, Kcovid2.Leave, Kcovid1.Leave
        ' The index is the 7th character of the sender's name, so Kcovid1 gives 1. This works only
        ' for names made of Kcovid plus a single digit.
        Dim Index As Short = CShort(Mid(CType(eventSender, System.Windows.Forms.ComboBox).Name, 7, 1))
        KeysEnable = True
        If Kcovid(Index).SelectedIndex <> Kin.Kcovid(Index) Then
            Call LoadFrmToKin()
            ' Any choice other than the first clears the matching KflAsth box.
            If Kcovid(Index).SelectedIndex <> 0 Then
                KflAsth.Item(Index).CheckState = System.Windows.Forms.CheckState.Unchecked
            End If
            ' CalcHmAsth and CalcHmErg run only when Kin.IcalcType is 0, and they run before the
            ' general CalcMis pass.
            If Kin.IcalcType = 0 Then
                Call LbCalcMis.CalcHmAsth(Kin, Index, True)
                Call LbCalcMis.CalcHmErg(Kin)
            End If
            Call CalcMis(Kin, 1, False, True, False)
            Call LoadKinToFrm()
            Call RecChanged(True)
        End If
    End Sub


#End Region

    Private Sub Iypalorom_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IypalOrom.DropDown
        KeysEnable = False
    End Sub

    Private Sub IypalOrom_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IypalOrom.Leave
        KeysEnable = True
        If IypalOrom.SelectedIndex <> Kin.IypalOrom Then
            Call LoadFrmToKin()
            ' Any value other than 1 also resets Kin.IapolTyp to 0 before recalculating.
            If Kin.IypalOrom <> 1 Then Kin.IapolTyp = 0
            Call CalcMis(Kin, 1, False, True, False)
            ' After CalcMis, the second calculation is chosen by the IcalcType control: 0 runs
            ' CalcHmErg, and any other value runs CalcHmAsf.
            If IcalcType.SelectedIndex = 0 Then
                Call CalcHmErg(Kin)
            Else
                Call CalcHmAsf(Kin)
            End If
            Call LoadKinToFrm()
            Call RecChanged(True)
        End If
    End Sub

    Private Sub IyperCalc_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IyperCalc.DropDown
        KeysEnable = False
    End Sub

    Private Sub IyperCalc_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IyperCalc.Leave
        KeysEnable = True
        If IyperCalc.SelectedIndex <> Kin.IyperCalc Then
            Call LoadFrmToKin()
            ' InitMisth receives RstRslt and a flag that is True only for item 1. It runs before
            ' CalcMis, and FixLocks runs after the form is refreshed.
            Call InitMisth(Kin, RstRslt, True, IyperCalc.SelectedIndex = 1, False)
            Call CalcMis(Kin, 1, False, True, False)
            Call LoadKinToFrm()
            Call FixLocks()
            Call RecChanged(True)
        End If
    End Sub


#Region "Combos1"

    Private Sub Ksyntax_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ksyntax.DropDown
        KeysEnable = False
    End Sub

    Private Sub Ksyntax_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ksyntax.Leave
        KeysEnable = True
        If Ksyntax.SelectedIndex <> Kin.Ksyntax Then
            Call LoadFrmToKin()
            Call CalcMis(Kin, 1, False, True, False)
            Call LoadKinToFrm()
            Call RecChanged(True)
        End If
    End Sub

    Private Sub KanaTyp_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KanaTyp.DropDown
        KeysEnable = False
    End Sub

    Private Sub KanaTyp_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KanaTyp.Leave
        KeysEnable = True
        If KanaTyp.SelectedIndex <> Kin.KanaTyp Then
            Call LoadFrmToKin()
            ' Item 0 runs CalcAPI. The extra question is asked only when Kin.Kapod is 8 and
            ' Kin.IeisfTekm is 1; otherwise ErgKlash stays False. Any other item calls
            ' FixEisfAnadr, and neither path calls CalcMis.
            If KanaTyp.SelectedIndex = 0 Then
                ErgKlash = False
                If Kin.Kapod = 8 And Kin.IeisfTekm = 1 Then ErgKlash = (MsgBox("Χρήση ασφαλιστικής κλάσης εργαζόμενου;", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, "ΠΡΟΣΟΧΗ") = MsgBoxResult.Yes)
                Call CalcAPI(Kin, True, ErgKlash, AnadrXeir)
            Else
                Call FixEisfAnadr(Kin)
            End If
            Call LoadKinToFrm()
            Call RecChanged(True)
        End If
    End Sub

    Private Sub IorioAsf_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IorioAsf.DropDown
        KeysEnable = False
    End Sub

    Private Sub IorioAsf_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IorioAsf.Leave
        KeysEnable = True
        ' IorioAsf, IeisfTekm, IamoibTekm, Iepox, Ieee and Imee all share the same Leave sequence:
        ' act only when the value changed, load into Kin, run CalcMis, refresh the form and mark
        ' the record changed.
        If IorioAsf.SelectedIndex <> Kin.IorioAsf Then
            Call LoadFrmToKin()
            Call CalcMis(Kin, 1, False, True, False)
            Call LoadKinToFrm()
            Call RecChanged(True)
        End If
    End Sub

    Private Sub IeisfTekm_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IeisfTekm.DropDown
        KeysEnable = False
    End Sub

    Private Sub IeisfTekm_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IeisfTekm.Leave
        KeysEnable = True
        If IeisfTekm.SelectedIndex <> Kin.IeisfTekm Then
            Call LoadFrmToKin()
            Call CalcMis(Kin, 1, False, True, False)
            Call LoadKinToFrm()
            Call RecChanged(True)
        End If
    End Sub

    Private Sub IamoibTekm_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IamoibTekm.DropDown
        KeysEnable = False
    End Sub

    Private Sub IamoibTekm_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IamoibTekm.Leave
        KeysEnable = True
        If IamoibTekm.SelectedIndex <> Kin.IamoibTekm Then
            Call LoadFrmToKin()
            Call CalcMis(Kin, 1, False, True, False)
            Call LoadKinToFrm()
            Call RecChanged(True)
        End If
    End Sub

    Private Sub Iepox_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Iepox.DropDown
        KeysEnable = False
    End Sub

    Private Sub Iepox_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Iepox.Leave
        KeysEnable = True
        If Iepox.SelectedIndex <> Kin.Iepox Then
            Call LoadFrmToKin()
            Call CalcMis(Kin, 1, False, True, False)
            Call LoadKinToFrm()
            Call RecChanged(True)
        End If
    End Sub

#End Region

    Private Sub Ieee_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ieee.DropDown
        KeysEnable = False
    End Sub

    Private Sub Ieee_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ieee.Leave
        KeysEnable = True
        If Ieee.SelectedIndex <> Kin.Ieee Then
            Call LoadFrmToKin()
            Call CalcMis(Kin, 1, False, True, False)
            Call LoadKinToFrm()
            Call RecChanged(True)
        End If
    End Sub

    Private Sub Imee_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Imee.DropDown
        KeysEnable = False
    End Sub

    Private Sub Imee_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Imee.Leave
        KeysEnable = True
        If Imee.SelectedIndex <> Kin.Imee Then
            Call LoadFrmToKin()
            Call CalcMis(Kin, 1, False, True, False)
            Call LoadKinToFrm()
            Call RecChanged(True)
        End If
    End Sub

    ''' <summary>
    ''' This handler only turns off arrow-key navigation while the Iprosayx list is open.
    ''' </summary>
    Private Sub Iprosayx_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Iprosayx.DropDown
        KeysEnable = False
    End Sub

End Class
