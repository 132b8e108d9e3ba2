' Event handlers for a tabbed company-details form. Focus moves between eleven tab pages by ranges
' of control TabIndex values. One group of field values can be copied to other rows of the Company
' or Ypo tables through MisCon, and dependent data is reloaded when key fields lose focus. A
' lookup runs across methods: Find_Click focuses a field and calls the KeyDown handler with F3,
' and LbCompDt_Activated later fills that field from Gcode by the first five characters of the
' active control's name. KeyPress sets DatChng, which FormClosing checks before it closes the
' LogsDt and ProsDt forms.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility

Partial Public Class LbCompDt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Doubles every single quote so the text can sit inside a single-quoted SQL literal; for
    ''' example ab'c becomes ab''c.
    ''' </summary>
    Private Function SqlQuote(ByVal Txt As String) As String
        Return Replace(Txt, "'", "''")
    End Function

    Private Sub CopyBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CopyBut.Click
        Dim Index As Short = CopyBut.GetIndex(eventSender)
        Select Case Index
            Case 0
                ' A No answer leaves the sub before any update and before the ErrMess call at the
                ' end.
                If MsgBox("Τα τρέχοντα στοιχεία λογιστή θα αντιγραφούν σε ΟΛΕΣ τις εταιρείες.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then Exit Sub
                ' An empty field is written as a single space, not an empty string. The Where
                ' clause matches every Company row except the one whose Ccode is the current code,
                ' so only the other companies receive the values.
                MisCon.Execute("Update Company Set Lepon='" & IIf(Leponono.Text <> "", SqlQuote(Leponono.Text), " ") & "',Lodos='" & IIf(Laddress.Text <> "", SqlQuote(Laddress.Text), " ") & "',Lthlef='" & IIf(Lthlef.Text <> "", SqlQuote(Lthlef.Text), " ") & "',Lafm='" & IIf(Lafm.Text <> "", SqlQuote(Lafm.Text), " ") & "',Lmemo='" & IIf(Lmemo.Text <> "", SqlQuote(Lmemo.Text), " ") & "',Ldoy='" & IIf(Ldoy.Text <> "", SqlQuote(Ldoy.Text), " ") & "',Lmhtroo='" & IIf(Lmhtroo.Text <> "", SqlQuote(Lmhtroo.Text), " ") & "',Ladeias='" & IIf(Ladeias.Text <> "", SqlQuote(Ladeias.Text), " ") & "' Where Ccode<>'" & SqlQuote(Ccode.Text) & "'", , ADODB.CommandTypeEnum.adCmdText)
            Case 1
                If MsgBox("Τα τρέχοντα στοιχεία τεχνικού ασφαλείας θα αντιγραφούν σε ΟΛΑ τα υποκαταστήματα της εταιρείας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then Exit Sub
                ' Unlike case 0, empty fields are written as empty strings, and the Where clause
                ' matches all Ypo rows that share the current Ccode.
                MisCon.Execute("Update Ypo Set Tepon='" & SqlQuote(TeponOno.Text) & "',Todos='" & SqlQuote(Taddress.Text) & "',Tthlef='" & SqlQuote(Tthlef.Text) & "',Tafm='" & SqlQuote(Tafm.Text) & "',Tmemo='" & SqlQuote(Tmemo.Text) & "',Tkepek='" & SqlQuote(Tkepek.Text) & "' Where Ccode='" & SqlQuote(Ccode.Text) & "'", , ADODB.CommandTypeEnum.adCmdText)
            Case 2
                If MsgBox("Τα τρέχοντα στοιχεία ιατρού ασφαλείας θα αντιγραφούν σε ΟΛΑ τα υποκαταστήματα της εταιρείας.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then Exit Sub
                MisCon.Execute("Update Ypo Set Iepon='" & SqlQuote(IeponOno.Text) & "',Iodos='" & SqlQuote(Iaddress.Text) & "',Ithlef='" & SqlQuote(Ithlef.Text) & "',Iafm='" & SqlQuote(Iafm.Text) & "',Imemo='" & SqlQuote(Imemo.Text) & "',Ikepek='" & SqlQuote(Ikepek.Text) & "' Where Ccode='" & SqlQuote(Ccode.Text) & "'", , ADODB.CommandTypeEnum.adCmdText)
        End Select
        ' This runs after the Select for any index, including indexes outside 0–2, but not when
        ' the user answered No.
        Call ErrMess(27, "", "", 0)
    End Sub

    Private Sub Ctrap_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ctrap.Leave
        Call LoadTrap()
    End Sub

    Private Sub HlpImg_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HlpImg.Click
        Dim InterLinks As New InterLinks
        ' The menu items are pipe-separated, and the trailing pipe ends the fifth entry.
        PopStr = "OnLine Βοήθεια|Εργατικά (Internet)|Ασφαλιστικά (Internet)|Συχνές Ερωτήσεις (Internet)|" & "Εξοδος|"
        LbPopUp.ShowDialog()
        ' Both 0 and 5 are treated as no choice, so nothing opens.
        If (PopSelected = 5 Or PopSelected = 0) Then Exit Sub
        Select Case PopSelected
            Case 1
                Call LoadHelp()
            Case 2
                ' InterLink is set before Show, and each of choices 2–4 uses its own value.
                InterLink = 6
                InterLinks.MdiParent = Main
                InterLinks.Show()
            Case 3
                InterLink = 7
                InterLinks.MdiParent = Main
                InterLinks.Show()
            Case 4
                InterLink = 8
                InterLinks.MdiParent = Main
                InterLinks.Show()
        End Select
        ' Choices 2–4 call InterReport after the form opens; choice 1 only loads help.
        If PopSelected > 1 Then InterReport()
    End Sub
    Private Sub Pros_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Pros.Leave
        ' The order matters: the fields are saved under the old PosLst before PosLst moves to the
        ' new selection and that entry is loaded. Reversing it would store the displayed values
        ' under the new index.
        Call SavePros(PosLst)
        PosLst = Pros.SelectedIndex
        Call LoadPros(PosLst)
    End Sub
    Private Sub ProsBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ProsBut.Click
        ' ProsDt opens only when the year of Sdate is 2012 or earlier, or when MasterCode is set;
        ' otherwise the click does nothing.
        If Year(Sdate) <= 2012 Or MasterCode Then
            ProsDt.MdiParent = Main
            ProsDt.Show()
        End If
    End Sub

    Private Sub Tcode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tcode.Leave
        Dim Index As Short = Tcode.GetIndex(eventSender)
        Call LoadTrapKey(Index)
    End Sub
    Private Sub Ldoy_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ldoy.Leave
        ' Replaces every apostrophe from position 1 through the whole length with a backtick.
        Ldoy.Text = Replace(Ldoy.Text, "'", "`", 1, Len(Ldoy.Text))
    End Sub
    Private Sub CompTab_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CompTab.SelectedIndexChanged
        ' Being Static, CPage takes the selected index only on the first call and keeps its value
        ' between calls.
        Static CPage As Short = CompTab.SelectedIndex
        ' Each page owns a contiguous TabIndex range. If the active control is already inside the
        ' new page's range, focus stays put; otherwise it moves to the page's first field. For
        ' example, switching to page 2 while a control with TabIndex 10 is active focuses
        ' YesNo(0).
        Select Case CompTab.SelectedIndex
            Case 0
                If Me.ActiveControl.TabIndex >= 0 And Me.ActiveControl.TabIndex <= 23 Then
                ElseIf Ergasia(0) = 4 Then
                    Ccode.Focus()
                Else
                    Cepon.Focus()
                End If
            Case 1
                If Me.ActiveControl.TabIndex >= 24 And Me.ActiveControl.TabIndex <= 33 Then
                Else : Yepon.Focus()
                End If
            Case 2
                If Me.ActiveControl.TabIndex >= 34 And Me.ActiveControl.TabIndex <= 53 Then
                Else : YesNo(0).Focus()
                End If
            Case 3
                If Me.ActiveControl.TabIndex >= 54 And Me.ActiveControl.TabIndex <= 103 Then
                Else : CypokIka.Focus()
                End If
            Case 4
                If Me.ActiveControl.TabIndex >= 104 And Me.ActiveControl.TabIndex <= 135 Then
                ElseIf Arithmos(0).Enabled = True Then
                    Arithmos(0).Focus()
                Else
                    Arithmos(1).Focus()
                End If
            Case 5
                If Me.ActiveControl.TabIndex >= 136 And Me.ActiveControl.TabIndex <= 165 Then
                Else : Argies(0).Focus()
                End If
            Case 6
                If Me.ActiveControl.TabIndex >= 166 And Me.ActiveControl.TabIndex <= 172 Then
                Else : TeponOno.Focus()
                End If
            Case 7
                If Me.ActiveControl.TabIndex >= 173 And Me.ActiveControl.TabIndex <= 179 Then
                Else : IeponOno.Focus()
                End If
            Case 8
                If Me.ActiveControl.TabIndex >= 180 And Me.ActiveControl.TabIndex <= 188 Then
                Else : Leponono.Focus()
                End If
            Case 9
                If Me.ActiveControl.TabIndex >= 189 And Me.ActiveControl.TabIndex <= 190 Then
                Else : Cfile.Focus()
                End If
            Case 10
                If Me.ActiveControl.TabIndex >= 191 And Me.ActiveControl.TabIndex <= 222 Then
                Else : Tcode(0).Focus()
                End If
        End Select
        CPage = CompTab.SelectedIndex
    End Sub
    ''' <summary>
    ''' The inverse of the mapping above: it selects the page whose range holds the active control's
    ''' TabIndex. For example, TabIndex 150 falls in 136–165 and selects page 5, and a value above
    ''' 222 leaves the page unchanged. The ranges must match those in CompTab_SelectedIndexChanged.
    ''' </summary>
    Private Sub FindTab()
        Select Case Me.ActiveControl.TabIndex
            Case 0 To 23
                CompTab.SelectedIndex = 0
            Case 24 To 33
                CompTab.SelectedIndex = 1
            Case 34 To 53
                CompTab.SelectedIndex = 2
            Case 54 To 103
                CompTab.SelectedIndex = 3
            Case 104 To 135
                CompTab.SelectedIndex = 4
            Case 136 To 165
                CompTab.SelectedIndex = 5
            Case 166 To 172
                CompTab.SelectedIndex = 6
            Case 173 To 179
                CompTab.SelectedIndex = 7
            Case 180 To 188
                CompTab.SelectedIndex = 8
            Case 189 To 190
                CompTab.SelectedIndex = 9
            Case 191 To 222
                CompTab.SelectedIndex = 10
        End Select
    End Sub

    Private Sub CypokIka_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CypokIka.Leave
        Call LoadIka()
    End Sub
    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        ' The number is the two characters from position 5 of the sender's name, read through late
        ' binding. For example, a name ending in 12 after four letters gives 12, which focuses
        ' Clogo.
        Dim i As Short = CShort(Mid(eventSender.name, 5, 2))
        If i = 0 Then CypokIka.Focus()
        If i >= 1 And i <= 10 Then TamCod(i - 1).Focus()
        If i = 11 Then CapoKeim.Focus()
        If i = 12 Then Clogo.Focus()
        If i = 13 Then Ctrap.Focus()
        If i = 14 Then Ckad(0).Focus()
        ' Number 24 maps to Ckad(1), out of sequence with 14 for Ckad(0).
        If i = 24 Then Ckad(1).Focus()
        If i >= 15 And i <= 17 Then CkadEfor(i - 15).Focus()
        If i = 18 Then Cfile.Focus()
        If i >= 19 And i <= 23 Then Tcode(i - 19).Focus()
        ' After the target field is focused, the KeyDown handler is called as if F3 had been
        ' pressed, so the lookup acts on that field.
        LbCompDt_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(Keys.F3))
    End Sub
    Private Sub LbCompDt_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If DatChng Then
            ' DefaultButton2 makes No the default, so pressing Enter keeps the form open.
            If MsgBox("Πιθανόν έγιναν αλλαγές στην εγγραφή.Θέλετε να κλείσετε την εργασία;", _
                MsgBoxStyle.Information + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then
                eventArgs.Cancel = True
                Exit Sub
            End If
        End If
        ' Unless Pos is 255, the stored position for this slot is reset to 0,0.
        If Pos <> 255 Then
            WinPos(1, Pos).Top = 0
            WinPos(1, Pos).Left = 0
        End If
        LogsDt.Close()
        ProsDt.Close()
        AdoRslt = Nothing
        RstRslt = Nothing
    End Sub
    Private Sub Iafm_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Iafm.Leave
        ' The extra parentheses pass a copy of Text, so CheckAfm cannot change the field even
        ' through a ByRef parameter.
        Call CheckAfm((Iafm.Text), True)
    End Sub
    Private Sub Lafm_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Lafm.Leave
        Call CheckAfm((Lafm.Text), True)
    End Sub
    Private Sub LogBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LogBut.Click
        LogsDt.MdiParent = Main
        LogsDt.Show()
    End Sub
    Private Sub tafm_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tafm.Leave
        Call CheckAfm((Tafm.Text), True)
    End Sub
    Private Sub TamCod_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TamCod.Leave
        Dim Index As Short = TamCod.GetIndex(eventSender)
        Call LoadTamCod(Index)
    End Sub
    Private Sub Cal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cal.Click
        Dim Index As Short = Cal.GetIndex(eventSender)
        ' The date picked in the calendar dialog is read from Wdate after it closes. Indexes 0–11
        ' fill Hmerom, 12–41 fill Argies(Index-12), and 42 and 43 fill the CsynApo and CsynEos
        ' fields.
        Lbcalendar.ShowDialog()
        Select Case Index
            Case Is <= 11
                Hmerom(Index).Text = Wdate
                If Index <= 10 Then
                    ' Focus moves to the next Hmerom field, skipping one field if it is disabled;
                    ' for example, index 3 with Hmerom(4) disabled focuses Hmerom(5). Index 11
                    ' goes to LtaxisCode instead.
                    If Hmerom(Index + 1).Enabled = True Then
                        Hmerom(Index + 1).Focus()
                    Else
                        Hmerom(Index + 2).Focus()
                    End If
                Else
                    LtaxisCode.Focus()
                End If
            Case 12 To 41
                Argies(Index - 12).Text = Wdate
                If Index <= 40 Then
                    ' Argies(Index-11) is the field after the one just filled; for example, Index
                    ' 20 fills Argies(8) and focuses Argies(9). Index 41 fills Argies(29) and
                    ' switches to page 6.
                    Argies(Index - 11).Focus()
                Else
                    CompTab.SelectedIndex = 6
                End If
            Case 42
                CsynApo.Text = Wdate
            Case 43
                CsynEos.Text = Wdate
        End Select
    End Sub
    Private Sub LbCompDt_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        ' Each flag copies WcmpTpte into its field once and is then cleared. The Exit Sub skips
        ' the F3 lookup and the page reset below.
        If TptePress = True Then
            Ctpte.Text = WcmpTpte
            Ctpte.Refresh()
            TptePress = False
            Exit Sub
        End If
        If TptePress1 = True Then
            Ctpte1.Text = WcmpTpte
            Ctpte1.Refresh()
            TptePress1 = False
            Exit Sub
        End If
        ' This block fills the field that had focus when the lookup
        ' opened, reading the result from Gcode.
        If keyPr = Keys.F3 Then
            ' The case labels are five-character name prefixes, so every CkadEfor field matches
            ' CkadE. Each case reads its own Gcode slot: 2, 1, 6 or 28. A blank result leaves the
            ' field unchanged.
            Select Case VB.Left(Me.ActiveControl.Name, 5)
                Case "Cypok"
                    If Trim(Gcode(2)) <> "" Then
                        CypokIka.Text = Trim(Gcode(2))
                        LoadIka()
                    End If
                    TamCod(0).Focus()
                Case "TamCo"
                    Dim Index As Short = TamCod.GetIndex(Me.ActiveControl)
                    If Trim(Gcode(1)) <> "" Then
                        TamCod(Index).Text = Trim(Gcode(1))
                        LoadTamCod(Index)
                    End If
                    Mhtroo(Index).Focus()
                Case "Ctrap"
                    If Trim(Gcode(1)) <> "" Then Ctrap.Text = Trim(Gcode(1))
                    LoadTrap()
                    CafmTayf.Focus()
                Case "Ckad0", "Ckad1"
                    ' Moving keyPr off F3 stops a later activation from repeating this lookup; the
                    ' other branches leave keyPr at F3.
                    keyPr = 255
                    Dim Index As Short = Ckad.GetIndex(Me.ActiveControl)
                    If Trim(Gcode(6)) <> "" Then Ckad(Index).Text = Trim(Gcode(6))
                    If Index = 0 Then
                        Ckad(1).Focus()
                    Else
                        Ctk.Focus()
                    End If
                Case "CkadE"
                    keyPr = 255
                    Dim Index As Short = CkadEfor.GetIndex(Me.ActiveControl)
                    If Trim(Gcode(28)) <> "" Then CkadEfor(Index).Text = Trim(Gcode(28))
                    Select Case Index
                        Case 0
                            Cthlef.Focus()
                        Case 1
                            Cedra.Focus()
                        Case 2
                            Carfak.Focus()
                    End Select
                Case "Tcode"
                    Dim Index As Short = Tcode.GetIndex(Me.ActiveControl)
                    If Trim(Gcode(1)) <> "" Then Tcode(Index).Text = Trim(Gcode(1))
                    Call LoadTrap()
                    TkryptKey(Index).Focus()
            End Select
        End If
        ' In this single-line If, everything after the colon, including the nested If, runs only
        ' when keyPr is 0. It returns to page 0 and focuses Ccode if enabled, else Cepon.
        If keyPr = 0 Then CompTab.SelectedIndex = 0 : If Ccode.Enabled = False Then Cepon.Focus() Else Ccode.Focus()
    End Sub
    Private Sub LbCompDt_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' An apostrophe (code 39) is swapped for a backtick before it reaches the control, the
        ' same substitution Ldoy_Leave applies.
        If KeyAscii = 39 Then KeyAscii = Asc("`")
        ' Only Latin letters, Greek letters and digits mark the record as changed; spaces,
        ' punctuation and control keys do not.
        If (Chr(KeyAscii) >= "A" And Chr(KeyAscii) <= "Z" Or Chr(KeyAscii) >= "a" And Chr(KeyAscii) <= "z" Or Chr(KeyAscii) >= "Α" And Chr(KeyAscii) <= "Ω" Or Chr(KeyAscii) >= "α" And Chr(KeyAscii) <= "ω" Or Chr(KeyAscii) >= "0" And Chr(KeyAscii) <= "9") Then DatChng = True
        eventArgs.KeyChar = Chr(KeyAscii)
        ' A null character is marked handled, so it is discarded.
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
End Class
