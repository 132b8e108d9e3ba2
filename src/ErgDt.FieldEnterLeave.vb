' Handles the focus, click and change events of this form's input controls. It checks and
' normalises each entry as the user moves through the form, then starts the lookups and
' recalculations that depend on that entry. Date boxes select their text on Enter; on Leave they
' are trimmed and blanked when FixDate rejects them. Numeric boxes go through FixNumTxt and some
' field-specific range resets. Form-level state links the handlers: EsmbSt holds the last start
' date seen, Osymb holds the earlier Escode and Espin pair, KeyPr set to F3 suppresses the code
' lookups, and the calendar dialog returns its date through Wdate.
Imports VB = Microsoft.VisualBasic
Imports System.Drawing
Partial Public Class ErgDt
  Inherits System.Windows.Forms.Form
  
  Private Sub EaaOaed_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EaaOaed.Enter
    ' Selects from the start up to MaxLength, so typing replaces the whole entry; every other
    ' Enter handler below uses the same pattern.
    EaaOaed.SelectionStart = 0 : EaaOaed.SelectionLength = EaaOaed.MaxLength
  End Sub
  Private Sub EaaOaed_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EaaOaed.Leave
    Dim EaaOaedRet As String : EaaOaedRet = Trim(EaaOaed.Text)
    ' A non-empty value that FixDate rejects is cleared rather than kept, so the box holds either
    ' a date accepted by FixDate or nothing.
    If EaaOaedRet <> "" And FixDate(EaaOaedRet) = False Then EaaOaedRet = ""
    EaaOaed.Text = EaaOaedRet
  End Sub
  Private Sub AnalBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AnalBut.Click
    ' The analysis dialog opens only when both Escode and Espin hold text; otherwise the click
    ' does nothing.
    If Trim(Escode.Text) = "" Or Trim(Espin.Text) = "" Then Exit Sub
    ErgAnal.ShowDialog()
  End Sub
  Private Sub ApodBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ApodBut.Click
    ' Search forms open as non-modal MDI children of Main, unlike the modal ErgAnal and Lbcalendar
    ' dialogs.
    ErgApodSrch.MdiParent = Main : ErgApodSrch.Show()
  End Sub
  Private Sub Cal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cal.Click
    ' Cal is a control array, and the index of the clicked button chooses which date box receives
    ' Wdate after the modal calendar closes.
    Dim Index As Short = Cal.GetIndex(eventSender)
    Lbcalendar.ShowDialog()
    Select Case Index
      Case 0
        EhmGenDt.Text = Wdate : EtoposGen.Focus()
      Case 1
        EwarnDt.Text = Wdate : EwarnMon.Focus()
      Case 2
        EsymbStart.Text = Wdate
        ' Unlike EsymbStart_Leave, this path copies the new date into EergStart and shows message
        ' 59 whenever it differs from EsmbSt, without checking Ergasia(11).
        If Wdate <> EsmbSt Then EergStart.Text = EsymbStart.Text : ErrMess(59, "", "", 0)
        ' EsmbSt is updated after the comparison so the next change is measured against this date.
        EsmbSt = Wdate : Emk.Focus()
      Case 3
        EaaOaed.Text = Wdate : EaaAnhl.Focus()
      Case 4
        EdtAlod.Text = Wdate : Efoto.Focus()
      Case 5
        ' Wdate itself is blanked here, so when Eepid is empty or PosExist is False while Etsmede
        ' is at index 0, the date box is cleared.
        If (Trim(Eepid.Text) = "" Or PosExist = False) And Etsmede.SelectedIndex = 0 Then Wdate = ""
        EstProg.Text = Wdate : EendProg.Focus()
      Case 6
        If (Trim(Eepid.Text) = "" Or PosExist = False) And Etsmede.SelectedIndex = 0 Then Wdate = ""
        ' FindTab runs only after the end date is set, not after the start date.
        EendProg.Text = Wdate : EkladProyp.Focus() : FindTab()
      Case 7
        EergStart.Text = Wdate : Etrap.Focus()
    End Select
  End Sub
  Private Sub DanBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DanBut.Click
    ErgDanSrch.MdiParent = Main : ErgDanSrch.Show()
  End Sub
  Private Sub DatesBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DatesBut.Click
    ' Only when Eoikodom is at index 0 does the user pick from the pop-up list; at any other
    ' index, selection 1 is forced and the dates search opens directly.
    If Eoikodom.SelectedIndex = 0 Then PopStr = "Πρόσληψη-Απόλυση|Απενεργοποίηση|Συν-Εργασία|Αναστολή Ανεμβολίαστων|Εξοδος|" : LbPopUp.ShowDialog() Else PopSelected = 1
    ' Selections 0 and 5 return without opening a form; 1 to 4 each open one search form.
    If PopSelected = 0 Or PopSelected = 5 Then Exit Sub
    If PopSelected = 1 Then ErgDatesSrch.MdiParent = Main : ErgDatesSrch.Show()
    If PopSelected = 2 Then ErgEnergSrch.MdiParent = Main : ErgEnergSrch.Show()
    If PopSelected = 3 Then ErgSynSrch.MdiParent = Main : ErgSynSrch.Show()
    If PopSelected = 4 Then ErgEmvolSrch.MdiParent = Main : ErgEmvolSrch.Show()
  End Sub
  Private Sub EamoibTekm_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EamoibTekm.SelectedIndexChanged
    ' While Eoikodom is at index 1, this combo is pinned to index 0. The reset raises the event
    ' once more, but the index is already 0, so nothing further changes.
    If Eoikodom.SelectedIndex = 1 Then EamoibTekm.SelectedIndex = 0
  End Sub
  Private Sub Eeee_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Eeee.SelectedIndexChanged
    If Eoikodom.SelectedIndex = 1 Then Eeee.SelectedIndex = 0
  End Sub
  Private Sub Eeidik_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Eeidik.Leave
    LoadEidik()
  End Sub
  Private Sub EeisfTekm_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EeisfTekm.SelectedIndexChanged
    If Eoikodom.SelectedIndex = 1 Then EeisfTekm.SelectedIndex = 0
  End Sub
  Private Sub Efoto_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Efoto.TextChanged
    ' The previous image is kept so it can be disposed once it has been replaced.
    Dim OldFoto As Image = Foto.Image
    If Efoto.Text <> "" And Dir(Efoto.Text) <> "" Then
      ' The extension test uses Contains on the lower-cased path, so ".jpg" anywhere in the path
      ' matches, not only at the end.
      If LCase(Efoto.Text).Contains(".jpg") Or LCase(Efoto.Text).Contains(".jpeg") Or LCase(Efoto.Text).Contains(".png") Or LCase(Efoto.Text).Contains(".bmp") Or LCase(Efoto.Text).Contains(".ico") Then Foto.Image = LoadFotoCopy(Efoto.Text) Else Foto.Image = Nothing
    Else
      Foto.Image = Nothing
    End If
    ' The identity check stops the handler from disposing an image that is still on display.
    If OldFoto IsNot Nothing AndAlso OldFoto IsNot Foto.Image Then OldFoto.Dispose()
  End Sub
  Private Function LoadFotoCopy(ByVal FotoPath As String) As Image
    ' Image.FromFile keeps the file open while that image lives; copying into a new Bitmap and
    ' disposing the original releases the file.
    Using Img As Image = Image.FromFile(FotoPath)
      Return New Bitmap(Img)
    End Using
  End Function
  Private Sub EhmGenDt_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EhmGenDt.Enter
    EhmGenDt.SelectionStart = 0 : EhmGenDt.SelectionLength = EhmGenDt.MaxLength
  End Sub
  Private Sub EhmGenDt_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EhmGenDt.Leave
    Dim EhmGenDtRet As String : EhmGenDtRet = Trim(EhmGenDt.Text)
    If EhmGenDtRet <> "" And FixDate(EhmGenDtRet) = False Then EhmGenDtRet = ""
    EhmGenDt.Text = EhmGenDtRet
    ' Positions 7-10, 4-5 and 1-2 of a dd/mm/yyyy text give a yyyymmdd string, which is compared
    ' as text. If Sdate falls in 2024, a birth date of 15/06/1995 gives 19950615, which is at
    ' least 19931231, so index 0; 15/06/1950 gives 19500615, at most 19591231, so index 0;
    ' 15/06/1980 gives index 1. An empty date sorts below both limits and gives index 0.
    If Mid(EhmGenDt.Text, 7, 4) & Mid(EhmGenDt.Text, 4, 2) & Mid(EhmGenDt.Text, 1, 2) >= CStr(Year(Sdate) - 31) & "1231" Or Mid(EhmGenDt.Text, 7, 4) & Mid(EhmGenDt.Text, 4, 2) & Mid(EhmGenDt.Text, 1, 2) <= CStr(Year(Sdate) - 65) & "1231" Then Efor.SelectedIndex = 0 Else Efor.SelectedIndex = 1
    Check25Eton()
  End Sub
  Private Sub EdtAlod_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EdtAlod.Enter
    EdtAlod.SelectionStart = 0 : EdtAlod.SelectionLength = EdtAlod.MaxLength
  End Sub
  Private Sub EdtAlod_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EdtAlod.Leave
    Dim EdtAlodRet As String : EdtAlodRet = Trim(EdtAlod.Text)
    If EdtAlodRet <> "" And FixDate(EdtAlodRet) = False Then EdtAlodRet = ""
    EdtAlod.Text = EdtAlodRet
  End Sub
  Private Sub Emee_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Emee.SelectedIndexChanged
    If Eoikodom.SelectedIndex = 1 Then Emee.SelectedIndex = 0
  End Sub
  Private Sub Eperiod_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Eperiod.CheckStateChanged
    Dim Index As Short = Eperiod.GetIndex(eventSender)
    ' Only checkboxes at index 12 and above are subject to the reset.
    If Index < 12 Then Exit Sub
    If Eoikodom.SelectedIndex = 1 Or EypalOrom.SelectedIndex = 6 Then Eperiod(Index).CheckState = CheckState.Unchecked
  End Sub
  Private Sub Evitae_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Evitae.TextChanged
    ' Any error while reading the file jumps to ErrHand, which reports message 16 and leaves Vitae
    ' unchanged.
    On Error GoTo ErrHand
    If Dir(Evitae.Text) <> "" Then Vitae.LoadFile(Evitae.Text, RichTextBoxStreamType.PlainText)
    On Error GoTo 0
    Exit Sub
ErrHand:  ErrMess(16, "", "", 0)
  End Sub
  Private Sub EwarnDt_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EwarnDt.Enter
    EwarnDt.SelectionStart = 0 : EwarnDt.SelectionLength = EwarnDt.MaxLength
  End Sub
  Private Sub EwarnDt_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EwarnDt.Leave
    Dim EwarnDtRet As String : EwarnDtRet = Trim(EwarnDt.Text)
    If EwarnDtRet <> "" And FixDate(EwarnDtRet) = False Then EwarnDtRet = ""
    EwarnDt.Text = EwarnDtRet
  End Sub
  Private Sub EsymbStart_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EsymbStart.Enter
    EsymbStart.SelectionStart = 0 : EsymbStart.SelectionLength = EsymbStart.MaxLength
  End Sub
  Private Sub EsymbStart_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EsymbStart.Leave
    Dim EsymbStartRet As String : EsymbStartRet = Trim(EsymbStart.Text)
    If EsymbStartRet <> "" And FixDate(EsymbStartRet) = False Then EsymbStartRet = ""
    EsymbStart.Text = EsymbStartRet
    ' The start date feeds LoadSymb and the recalculation before the EsmbSt comparison.
    LoadSymb() : CalcApod(False)
    ' In mode 2 of Ergasia(11), a changed start date is copied into EergStart and announced with
    ' message 59; EsmbSt is then set so repeated leaves don't repeat the message.
    If Ergasia(11) = 2 And EsmbSt <> EsymbStart.Text Then EergStart.Text = EsymbStart.Text : ErrMess(59, "", "", 0)
    EsmbSt = EsymbStart.Text
  End Sub
  Private Sub EergStart_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EergStart.Enter
    EergStart.SelectionStart = 0 : EergStart.SelectionLength = EergStart.MaxLength
  End Sub
  Private Sub EergStart_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EergStart.Leave
    Dim EergStartRet As String : EergStartRet = Trim(EergStart.Text)
    If EergStartRet <> "" And FixDate(EergStartRet) = False Then EergStartRet = ""
    EergStart.Text = EergStartRet
  End Sub
  Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
    Dim Rs As New ADODB.Recordset, Cmd As New ADODB.Command, Vres As Long
    ' LoadFrmComp fills the form from the code and Cepon. In mode 1, an inactive code with text is
    ' then rejected and both boxes are cleared.
    LoadFrmComp(Me, Ccode.Text, Cepon.Text)
    If GlComp.Cactive = 0 And Trim(Ccode.Text) <> "" And Ergasia(11) = 1 Then ErrMess(50, "", "", 0) : Ccode.Text = "" : Cepon.Text = ""
    ' Only when the last five characters of Appl.SerialNo read as a number from 55000 to 55999 are
    ' the Ergaz rows counted for this code. A count of 10 or more clears the code and skips the
    ' rest of the handler.
    If Val(VB.Right(Appl.SerialNo, 5)) >= 55000 And Val(VB.Right(Appl.SerialNo, 5)) <= 55999 Then
      Vres = 0
      Cmd.ActiveConnection = MisCon
      Cmd.CommandText = "Select Count(*) From Ergaz Where Ccode=?"
      ' The code is passed as an ADO parameter rather than joined into the SQL text.
      Cmd.Parameters.Append(Cmd.CreateParameter("Ccode", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, Ccode.Text))
      Rs.Open(Cmd, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
      If Not IsDBNull(Rs.Fields(0).Value) Then Vres = Rs.Fields(0).Value
      Rs.Close()
      If Vres >= 10 Then ErrMess(140, "", "", 0) : Ccode.Text = "" : Cepon.Text = "" : Exit Sub
    End If
    ' In this single-line form the Else belongs to the inner If: outside mode 1 nothing changes,
    ' and in mode 1 a CaytoDays of 0 gives index 1, any other value index 0.
    If Ergasia(11) = 1 Then If GlComp.CaytoDays = 0 Then EcalcType.SelectedIndex = 1 Else EcalcType.SelectedIndex = 0
    If Ergasia(11) = 1 Then Ekad.Text = GlComp.Ckad(0)
    ' KodBut is enabled only in modes 1, 4 or 5 and only when the code is not blank.
    KodBut.Enabled = (Ergasia(11) = 1 Or Ergasia(11) = 4 Or Ergasia(11) = 5) And Trim(Ccode.Text) <> ""
    LoadYpo(True, False)
  End Sub
  Private Sub EcostCod_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EcostCod.Leave
    Dim Index As Short = EcostCod.GetIndex(eventSender)
    LoadCost(Index)
  End Sub
  Private Sub Eepag_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Eepag.Leave
    LoadEpag()
  End Sub
  Private Sub Eepid_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Eepid.Leave
    ' While Eoikodom is at index 1, the code is cleared before LoadEpid runs.
    If Eoikodom.SelectedIndex = 1 Then Eepid.Text = ""
    LoadEpid()
  End Sub
  Private Sub Ekad_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ekad.Leave
    ' The lookup is skipped while KeyPr is Keys.F3. The same rule applies to the handlers below.
    If KeyPr <> System.Windows.Forms.Keys.F3 Then LoadKadEid(0)
  End Sub
  Private Sub EkadEid_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EkadEid0.Leave, EkadEid1.Leave, EkadEid2.Leave
    ' The index comes from the last character of the control's name, so EkadEid2 loads slot 2.
    ' This relies on the three names ending in a single digit.
    If KeyPr <> System.Windows.Forms.Keys.F3 Then LoadKadEid(CShort(VB.Right(eventSender.name, 1)))
  End Sub
  Private Sub Tekad_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TeKad.Leave
    If KeyPr <> System.Windows.Forms.Keys.F3 Then LoadTekaKadEid()
  End Sub
  Private Sub TekadEid_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TeKadEid.Leave
    If KeyPr <> System.Windows.Forms.Keys.F3 Then LoadTekaKadEid()
  End Sub
  Private Sub Ekathg_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ekathg.Leave
    LoadKathg()
  End Sub
  Private Sub Eorario_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Eorario.Leave
    LoadOrario()
  End Sub
  Private Sub EsEpid_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EsEpid.CheckStateChanged
    Dim Index As Short = EsEpid.GetIndex(eventSender)
    ' Mid is 1-based, so checkbox Index reads character Index+1 of Kstype; index 0 reads the first
    ' character. Blank symbol fields, or a character of Ω or space, force the box unchecked. That
    ' change raises this handler again, where it stays unchecked.
    If Trim(Escode.Text) = "" Or Trim(Espin.Text) = "" Or Mid(ErgKin.Kstype, Index + 1, 1) = "Ω" Or Mid(ErgKin.Kstype, Index + 1, 1) = " " Then EsEpid(Index).CheckState = CheckState.Unchecked
    ' The caption follows the final state, set to the no or yes word.
    If EsEpid(Index).CheckState = CheckState.Unchecked Then EsEpid(Index).Text = "Οχι" Else EsEpid(Index).Text = "Ναι"
    ' CalcApod runs on every state change, including the nested one caused by a forced uncheck.
    CalcApod(False)
  End Sub
  Private Sub EsYpol_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EsYpol.CheckStateChanged
    Dim Index As Short = EsYpol.GetIndex(eventSender)
    If Trim(Escode.Text) = "" Or Trim(Espin.Text) = "" Or Mid(ErgKin.Kstype, Index + 1, 1) = "Ω" Or Mid(ErgKin.Kstype, Index + 1, 1) = " " Then EsYpol(Index).CheckState = CheckState.Unchecked
    If EsYpol(Index).CheckState = CheckState.Unchecked Then EsYpol(Index).Text = "Οχι" Else EsYpol(Index).Text = "Ναι"
    CalcApod(False)
  End Sub
  Private Sub EtamCod_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EtamCod.Leave
    Dim Index As Short = EtamCod.GetIndex(eventSender)
    LoadTameio(Index)
    ' After the fund loads, a non-blank fund code also refreshes LoadKadEid slot 0.
    If Trim(EtamCod(Index).Text) <> "" Then LoadKadEid(0)
  End Sub
  Private Sub Etekna_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etekna.Enter
    Etekna.SelectionStart = 0 : Etekna.SelectionLength = Etekna.MaxLength
  End Sub
  Private Sub Etekna_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etekna.Leave
    FixNumTxt(Etekna, 0, False)
    ' A non-zero value raises message 71 but is kept.
    If Val(Etekna.Text) <> 0 Then ErrMess(71, "", "", 0)
  End Sub
  Private Sub Etrap_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etrap.Leave
    LoadTrap()
  End Sub
  Private Sub Etriet_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etriet.Enter
    Etriet.SelectionStart = 0 : Etriet.SelectionLength = Etriet.MaxLength
  End Sub
  Private Sub Etriet_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etriet.Leave
    FixNumTxt(Etriet, 0, False)
  End Sub
  Private Sub EasfHm_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EasfHm.Enter
    EasfHm.SelectionStart = 0 : EasfHm.SelectionLength = EasfHm.MaxLength
  End Sub
  Private Sub EasfHm_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EasfHm.Leave
    FixNumTxt(EasfHm, 0, False)
  End Sub
  Private Sub EasfKlash_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EasfKlash.Enter
    EasfKlash.SelectionStart = 0 : EasfKlash.SelectionLength = EasfKlash.MaxLength
  End Sub
  Private Sub EasfKlash_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EasfKlash.Leave
    FixNumTxt(EasfKlash, 0, False)
    ' Values above 30 fall back to 0, which then takes the else branch and shows 0,00.
    If Val(EasfKlash.Text) > 30 Then EasfKlash.Text = "0"
    If Val(EasfKlash.Text) <> 0 Then
      ' The row of Klash is chosen by the month of Sdate. With Klashmon 7, March uses row 0 and
      ' September row 1, and a Klashmon of 0 always uses row 0. The stored value is divided by
      ' 100, so an entry of 1250 shows as 12.5 before FixNumLbl formats it.
      If Month(Sdate) < Lbprog.GlParam.Klashmon Or Lbprog.GlParam.Klashmon = 0 Then Eklash.Text = Lbprog.GlParam.Klash(0, Val(EasfKlash.Text)) / 100 Else Eklash.Text = Lbprog.GlParam.Klash(1, Val(EasfKlash.Text)) / 100
      FixNumLbl(Eklash, 2, 6, False)
    Else
      Eklash.Text = "0,00"
    End If
  End Sub
  Private Sub EsyntFmy_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EsyntFmy.Enter
    EsyntFmy.SelectionStart = 0 : EsyntFmy.SelectionLength = EsyntFmy.MaxLength
  End Sub
  Private Sub EsyntFmy_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EsyntFmy.Leave
    FixNumTxt(EsyntFmy, 2, False)
  End Sub
  Private Sub Eprokat_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Eprokat.Enter
    Eprokat.SelectionStart = 0 : Eprokat.SelectionLength = Eprokat.MaxLength
  End Sub
  Private Sub Eprokat_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Eprokat.Leave
    FixNumTxt(Eprokat, 2, False)
  End Sub
  Private Sub EgenProyp_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EgenProyp.Enter
    EgenProyp.SelectionStart = 0 : EgenProyp.SelectionLength = EgenProyp.MaxLength
  End Sub
  Private Sub EgenProyp_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EgenProyp.Leave
    FixNumTxt(EgenProyp, 0, False)
  End Sub
  Private Sub EapolProyp_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EapolProyp.Enter
    EapolProyp.SelectionStart = 0 : EapolProyp.SelectionLength = EapolProyp.MaxLength
  End Sub
  Private Sub EapolProyp_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EapolProyp.Leave
    FixNumTxt(EapolProyp, 0, False)
    ' A positive value raises message 90 but is kept; the recalculation follows either way.
    If Val(EapolProyp.Text) > 0 Then ErrMess(90, "", "", 0)
    LoadSymb() : CalcApod(False)
  End Sub
  Private Sub EkladProyp_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EkladProyp.Enter
    EkladProyp.SelectionStart = 0 : EkladProyp.SelectionLength = EkladProyp.MaxLength
  End Sub
  Private Sub EkladProyp_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EkladProyp.Leave
    FixNumTxt(EkladProyp, 0, False)
    LoadSymb() : CalcApod(False)
  End Sub
  Private Sub Emk_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Emk.Enter
    Emk.SelectionStart = 0 : Emk.SelectionLength = Emk.MaxLength
  End Sub
  Private Sub Emk_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Emk.Leave
    FixNumTxt(Emk, 0, False)
    ' Values above 255 reset to 0, keeping the field within 0 to 255.
    If Val(Emk.Text) > 255 Then Emk.Text = "0"
    LoadSymb() : CalcApod(False)
  End Sub
  Private Sub Escode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Escode.Leave
    LoadSymb()
    ' Check25Eton runs from Escode only, not from Espin, and is skipped while KeyPr is F3.
    If KeyPr <> System.Windows.Forms.Keys.F3 Then Check25Eton()
    ' Osymb holds the earlier code and pin pair. When the pair changes, message 115 appears if a
    ' saved flag of 1 meets a combo at index 0; otherwise message 105 appears only in mode 2 of
    ' Ergasia(11). Both Else branches belong to the inner If.
    If Osymb <> Escode.Text & Espin.Text Then If (Oplhres = 1 And Eplhres.SelectedIndex = 0) Or (Ofull = 1 And Efull.SelectedIndex = 0) Then ErrMess(115, "", "", 0) Else If Ergasia(11) = 2 Then ErrMess(105, "", "", 0)
  End Sub
  Private Sub Espin_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Espin.Leave
    LoadSymb()
    If Osymb <> Escode.Text & Espin.Text Then If (Oplhres = 1 And Eplhres.SelectedIndex = 0) Or (Ofull = 1 And Efull.SelectedIndex = 0) Then ErrMess(115, "", "", 0) Else If Ergasia(11) = 2 Then ErrMess(105, "", "", 0)
  End Sub
  Private Sub EcostPos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EcostPos.Enter
    Dim Index As Short = EcostPos.GetIndex(eventSender)
    EcostPos(Index).SelectionStart = 0 : EcostPos(Index).SelectionLength = EcostPos(Index).MaxLength
  End Sub
  Private Sub EcostPos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EcostPos.Leave
    Dim Index As Short = EcostPos.GetIndex(eventSender)
    ' An amount without its matching code is forced to 0 before formatting; the amount handlers
    ' below keep the same rule.
    If Trim(EcostCod(Index).Text) = "" Then EcostPos(Index).Text = "0"
    FixNumTxt(EcostPos(Index), 2, True)
  End Sub
  Private Sub EepidPoso_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EepidPoso.Enter
    Dim Index As Short = EepidPoso.GetIndex(eventSender)
    EepidPoso(Index).SelectionStart = 0 : EepidPoso(Index).SelectionLength = EepidPoso(Index).MaxLength
  End Sub
  Private Sub EepidPoso_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EepidPoso.Leave
    Dim Index As Short = EepidPoso.GetIndex(eventSender)
    If Trim(EepidCod(Index).Text) = "" Then EepidPoso(Index).Text = "0"
    FixNumTxt(EepidPoso(Index), 2, True)
  End Sub
  Private Sub EepidAxia_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EepidAxia.Enter
    EepidAxia.SelectionStart = 0 : EepidAxia.SelectionLength = EepidAxia.MaxLength
  End Sub
  Private Sub EepidAxia_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EepidAxia.Leave
    ' The value is zeroed when Eepid is blank or PosExist is True, the reverse of the PosExist
    ' test used for the calendar dates.
    If Trim(Eepid.Text) = "" Or PosExist = True Then EepidAxia.Text = "0,00"
    FixNumTxt(EepidAxia, 2, False)
  End Sub
  Private Sub EstEt_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EstEt.Enter
    EstEt.SelectionStart = 0 : EstEt.SelectionLength = EstEt.MaxLength
  End Sub
  Private Sub EstEt_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EstEt.Leave
    ' The year must be exactly four characters and needs a non-blank Eepid with PosExist False. It
    ' is checked again after FixNumTxt, so formatted text that is not four characters also becomes
    ' 0.
    If Len(Trim(EstEt.Text)) <> 4 Or Trim(Eepid.Text) = "" Or PosExist = True Then EstEt.Text = "0"
    FixNumTxt(EstEt, 0, False)
    If Len(Trim(EstEt.Text)) <> 4 Then EstEt.Text = "0"
  End Sub
  Private Sub EendEt_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EendEt.Enter
    EendEt.SelectionStart = 0 : EendEt.SelectionLength = EendEt.MaxLength
  End Sub
  Private Sub EendEt_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EendEt.Leave
    If Len(Trim(EendEt.Text)) <> 4 Or Trim(Eepid.Text) = "" Or PosExist = True Then EendEt.Text = "0"
    FixNumTxt(EendEt, 0, False)
    If Len(Trim(EendEt.Text)) <> 4 Then EendEt.Text = "0"
  End Sub
  ''' <summary>
  ''' Only the Enter handler for the start month is defined here.
  ''' </summary>
  Private Sub EstMhn_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EstMhn.Enter
    EstMhn.SelectionStart = 0 : EstMhn.SelectionLength = EstMhn.MaxLength
  End Sub
End Class
