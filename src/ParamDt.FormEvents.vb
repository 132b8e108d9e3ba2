' Runs the event handlers of the parameters form, which edits one row of the Params table for the
' year held in Gcode(12). Ergasia(12) sets the mode at load: 1 fills zero defaults, 2 and 3 load
' the row, and 4 loads it but leaves the year editable. When a non-master user opens a year that
' Kins rows already use, the load step disables the setting fields. Focus, keyboard moves and the
' five tab pages stay in step through TabIndex ranges shared by FindTab and
' EpiTab_SelectedIndexChanged. On save, the SQL from FixSql runs and the parameters are reloaded
' through Lbprog.LoadParam.
Imports VB = Microsoft.VisualBasic

Partial Public Class ParamDt
    Inherits System.Windows.Forms.Form

    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Asfal As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Each Enter handler selects the whole text so the first key typed replaces the old value. For
    ''' control arrays, GetIndex gives the position of the sender, so one handler serves every box
    ''' in the array.
    ''' </summary>
    Private Sub ApalPos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ApalPos.Enter
        Dim Index As Short = ApalPos.GetIndex(eventSender)
        With ApalPos(Index)
            .SelectionStart = 0
            .SelectionLength = .MaxLength
        End With
    End Sub
    ''' <summary>
    ''' Each Leave handler passes the box to FixNumTxt. ApalPos, ApalFor, RedMisth, Klimaka and
    ''' Tekna pass 2 and True. The other two-place boxes pass 2 and False, and the year and month
    ''' boxes pass 0 and False.
    ''' </summary>
    Private Sub ApalPos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ApalPos.Leave
        Dim Index As Short = ApalPos.GetIndex(eventSender)
        FixNumTxt(ApalPos(Index), 2, True)
    End Sub
    Private Sub ApalFor_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ApalFor.Enter
        Dim Index As Short = ApalFor.GetIndex(eventSender)
        With ApalFor(Index)
            .SelectionStart = 0
            .SelectionLength = .MaxLength
        End With
    End Sub
    Private Sub ApalFor_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ApalFor.Leave
        Dim Index As Short = ApalFor.GetIndex(eventSender)
        FixNumTxt(ApalFor(Index), 2, True)
    End Sub
    ''' <summary>
    ''' Asks for confirmation first, and any answer other than No goes on to run the update. The
    ''' Update has no Where clause, so the lock year and month are written to every row of Company.
    ''' Each value is trimmed and read with Val, so a blank box stores 0 and "7" stores 7.
    ''' </summary>
    Private Sub CopyLock_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CopyLock.Click
        If MsgBox("Η εργασία αυτή θα αντι" & "γ" & "ράψει το ετος/μηνα κλειδώματος σε ΟΛΕΣ τις εταιρείες." & vbCrLf & "Βεβαιωθείται οτι δεν εργάζεται άλλος χρήστης στο πρόγραμμα.", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then Exit Sub
        MisCon.Execute("Update Company Set Clocketos=" & CInt(Val(VB.Trim(LockEtos.Text))) & ",ClockMon=" & CInt(Val(VB.Trim(LockMon.Text))), , ADODB.CommandTypeEnum.adCmdText)
        ' Message 27 is shown only after Execute returns. This handler has no error trap of its
        ' own.
        ErrMess(27, "", "", 0)
    End Sub
    Private Sub HmAxia_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HmAxia.Enter
        With HmAxia
            .SelectionStart = 0
            .SelectionLength = .MaxLength
        End With
    End Sub
    Private Sub HmAxia_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HmAxia.Leave
        FixNumTxt(HmAxia, 2, False)
    End Sub
    Private Sub HmPos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HmPos.Enter
        With HmPos
            .SelectionStart = 0
            .SelectionLength = .MaxLength
        End With
    End Sub
    Private Sub HmPos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HmPos.Leave
        FixNumTxt(HmPos, 2, False)
    End Sub
    Private Sub PosFor_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PosFor.Enter
        With PosFor
            .SelectionStart = 0
            .SelectionLength = .MaxLength
        End With
    End Sub
    Private Sub PosFor_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PosFor.Leave
        FixNumTxt(PosFor, 2, False)
    End Sub
    Private Sub RedMisth_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RedMisth.Enter
        With RedMisth
            .SelectionStart = 0
            .SelectionLength = .MaxLength
        End With
    End Sub
    Private Sub RedMisth_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RedMisth.Leave
        FixNumTxt(RedMisth, 2, True)
    End Sub
    Private Sub RedEis_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RedEis.Enter
        With RedEis
            .SelectionStart = 0
            .SelectionLength = .MaxLength
        End With
    End Sub
    Private Sub RedEis_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RedEis.Leave
        FixNumTxt(RedEis, 2, False)
    End Sub
    Private Sub RedEtos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RedEtos.Enter
        With RedEtos
            .SelectionStart = 0
            .SelectionLength = .MaxLength
        End With
    End Sub
    ''' <summary>
    ''' A value must have exactly four characters, so "99" becomes "0" before formatting. The check
    ''' runs again after FixNumTxt in case formatting changed the length.
    ''' </summary>
    Private Sub RedEtos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RedEtos.Leave
        If Len(RedEtos.Text) <> 4 Then RedEtos.Text = "0"
        FixNumTxt(RedEtos, 0, False)
        If Len(RedEtos.Text) <> 4 Then RedEtos.Text = "0"
    End Sub
    Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
        With Etos
            .SelectionStart = 0
            .SelectionLength = .MaxLength
        End With
    End Sub
    Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
        If Len(Etos.Text) <> 4 Then Etos.Text = "0"
        FixNumTxt(Etos, 0, False)
        If Len(Etos.Text) <> 4 Then Etos.Text = "0"
    End Sub
    Private Sub LockEtos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LockEtos.Enter
        With LockEtos
            .SelectionStart = 0
            .SelectionLength = .MaxLength
        End With
    End Sub
    ''' <summary>
    ''' LockEtos follows the same four-character rule as Etos, and SaveBut_Click calls this handler
    ''' again just before it validates.
    ''' </summary>
    Private Sub LockEtos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LockEtos.Leave
        If Len(LockEtos.Text) <> 4 Then LockEtos.Text = "0"
        FixNumTxt(LockEtos, 0, False)
        If Len(LockEtos.Text) <> 4 Then LockEtos.Text = "0"
    End Sub
    Private Sub LockMon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LockMon.Enter
        With LockMon
            .SelectionStart = 0
            .SelectionLength = .MaxLength
        End With
    End Sub
    ''' <summary>
    ''' Months are kept to 0 through 12, and anything above 12, such as 13, is reset to "0". There
    ''' is no lower bound here beyond what FixNumTxt does.
    ''' </summary>
    Private Sub LockMon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LockMon.Leave
        FixNumTxt(LockMon, 0, False)
        If Val(LockMon.Text) > 12 Then LockMon.Text = "0"
    End Sub
    Private Sub PosEkp_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PosEkp.Enter
        With PosEkp
            .SelectionStart = 0
            .SelectionLength = .MaxLength
        End With
    End Sub
    Private Sub PosEkp_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PosEkp.Leave
        FixNumTxt(PosEkp, 2, False)
    End Sub
    Private Sub Klimaka_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Klimaka.Enter
        Dim Index As Short = Klimaka.GetIndex(eventSender)
        With Klimaka(Index)
            .SelectionStart = 0
            .SelectionLength = .MaxLength
        End With
    End Sub
    Private Sub Klimaka_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Klimaka.Leave
        Dim Index As Short = Klimaka.GetIndex(eventSender)
        FixNumTxt(Klimaka(Index), 2, True)
    End Sub
    Private Sub Eee_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Eee.Enter
        Dim Index As Short = Eee.GetIndex(eventSender)
        With Eee(Index)
            .SelectionStart = 0
            .SelectionLength = .MaxLength
        End With
    End Sub
    Private Sub Eee_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Eee.Leave
        Dim Index As Short = Eee.GetIndex(eventSender)
        FixNumTxt(Eee(Index), 2, False)
    End Sub
    Private Sub XarPos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles XarPos.Enter
        Dim Index As Short = XarPos.GetIndex(eventSender)
        With XarPos(Index)
            .SelectionStart = 0
            .SelectionLength = .MaxLength
        End With
    End Sub
    Private Sub XarPos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles XarPos.Leave
        Dim Index As Short = XarPos.GetIndex(eventSender)
        FixNumTxt(XarPos(Index), 2, False)
    End Sub
    Private Sub KlimSyn_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KlimSyn.Enter
        Dim Index As Short = KlimSyn.GetIndex(eventSender)
        With KlimSyn(Index)
            .SelectionStart = 0
            .SelectionLength = .MaxLength
        End With
    End Sub
    Private Sub KlimSyn_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KlimSyn.Leave
        Dim Index As Short = KlimSyn.GetIndex(eventSender)
        FixNumTxt(KlimSyn(Index), 2, False)
    End Sub
    Private Sub Tekna_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tekna.Enter
        Dim Index As Short = Tekna.GetIndex(eventSender)
        With Tekna(Index)
            .SelectionStart = 0
            .SelectionLength = .MaxLength
        End With
    End Sub
    Private Sub Tekna_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tekna.Leave
        Dim Index As Short = Tekna.GetIndex(eventSender)
        FixNumTxt(Tekna(Index), 2, True)
    End Sub
    Private Sub Klash_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Klash.Enter
        Dim Index As Short = Klash.GetIndex(eventSender)
        With Klash(Index)
            .SelectionStart = 0
            .SelectionLength = .MaxLength
        End With
    End Sub
    Private Sub Klash_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Klash.Leave
        Dim Index As Short = Klash.GetIndex(eventSender)
        FixNumTxt(Klash(Index), 2, False)
    End Sub
    Private Sub EEEmon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EEEmon.Enter
        With EEEmon
            .SelectionStart = 0
            .SelectionLength = .MaxLength
        End With
    End Sub
    ''' <summary>
    ''' EEEmon and Klashmon use the same 0 to 12 month rule as LockMon.
    ''' </summary>
    Private Sub EEEmon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EEEmon.Leave
        FixNumTxt(EEEmon, 0, False)
        If Val(EEEmon.Text) > 12 Then EEEmon.Text = "0"
    End Sub
    Private Sub Klashmon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Klashmon.Enter
        With Klashmon
            .SelectionStart = 0
            .SelectionLength = .MaxLength
        End With
    End Sub
    Private Sub Klashmon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Klashmon.Leave
        FixNumTxt(Klashmon, 0, False)
        If Val(Klashmon.Text) > 12 Then Klashmon.Text = "0"
    End Sub
    ''' <summary>
    ''' When a page is selected and the focused control's TabIndex lies outside that page's range,
    ''' focus moves to the page's first usable field. The ranges match FindTab: 0–34, 35–64, 65–95,
    ''' 96–122 and 123–133. For example, choosing page 1 while TabIndex 10 has focus sends focus to
    ''' Klash(0) if it is enabled.
    ''' </summary>
    Private Sub EpiTab_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EpiTab.SelectedIndexChanged
        Static LastIndex As Short = EpiTab.SelectedIndex
        Select Case EpiTab.SelectedIndex
            Case 0
                ' On page 0, copy mode (4) starts at the year box. Other modes start at
                ' Klimaka(0), because Etos is disabled in those modes.
                If (Me.ActiveControl.TabIndex < 0 Or Me.ActiveControl.TabIndex > 34) Then
                    If Ergasia(12) = 4 Then
                        Etos.Focus()
                    Else
                        If Klimaka(0).Enabled Then Klimaka(0).Focus()
                    End If
                End If
            Case 1
                If (Me.ActiveControl.TabIndex < 35 Or Me.ActiveControl.TabIndex > 64) Then
                    If Klash(0).Enabled Then Klash(0).Focus()
                End If
            Case 2
                If (Me.ActiveControl.TabIndex < 65 Or Me.ActiveControl.TabIndex > 95) Then
                    ' Page 2 starts at Klash(30), so Klash(0) through Klash(29) belong to page 1
                    ' and the rest of that array belongs to page 2.
                    If Klash(30).Enabled Then Klash(30).Focus()
                End If
            Case 3
                If (Me.ActiveControl.TabIndex < 96 Or Me.ActiveControl.TabIndex > 122) Then
                    If HmAxia.Enabled Then HmAxia.Focus()
                End If
            Case 4
                If (Me.ActiveControl.TabIndex < 123 Or Me.ActiveControl.TabIndex > 133) Then
                    ' On the last page focus goes to Exodo(0) with no Enabled check, unlike the
                    ' other pages.
                    Exodo(0).Focus()
                End If
        End Select
        LastIndex = EpiTab.SelectedIndex
    End Sub
    ''' <summary>
    ''' Activated fires every time the form regains focus. The static FirstDone flag limits the
    ''' initial page and focus setup to the first activation only.
    ''' </summary>
    Private Sub ParamDt_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        Static FirstDone As Boolean
        If FirstDone Then Exit Sub
        FirstDone = True
        EpiTab.SelectedIndex = 0
        If Etos.Enabled Then
            Etos.Focus()
        Else
            If Klimaka(0).Enabled Then Klimaka(0).Focus()
        End If
    End Sub
    ''' <summary>
    ''' Load attaches this handler to every control. A click on any control whose name does not
    ''' start with "Find" and that is not a Button re-activates the form.
    ''' </summary>
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If VB.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is System.Windows.Forms.Button Then Activate()
    End Sub
    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Activate()
    End Sub
    ''' <summary>
    ''' Builds the form for the mode in Ergasia(12), fills or defaults the fields, and locks them
    ''' when the year is already in use. The error handler reports each failure and resumes at the
    ''' next statement, so loading goes on past a failing step.
    ''' </summary>
    Private Sub ParamDt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        On Error GoTo ErrorHandler
        Dim ctrls As New List(Of Control)
        ' GetNextControl walks the controls in tab order, starting from the form itself. The loop
        ' collects them until it returns Nothing.
        Dim ctrl As Control = Me.GetNextControl(Me, True)

        ctrls.Add(ctrl)

        Do While ctrl IsNot Nothing
            ctrl = Me.GetNextControl(ctrl, True)
            If ctrl IsNot Nothing Then
                ctrls.Add(ctrl)
            End If
        Loop

        For Each ctrlin As Control In ctrls
            AddHandler ctrlin.Click, AddressOf ForAll_Click
        Next

        ' RecUsed stays False unless the Kins count below finds rows. Insert and copy modes never
        ' run that count.
        RecUsed = False

        ' Centres the form inside the area given by MainClWid and MainClHei. For example, a width
        ' of 1000 and a form 600 wide puts Left at 200.
        Me.Left = CInt((MainClWid - Me.Width) / 2)
        Me.Top = CInt((MainClHei - Me.Height) / 2)
        FixColors(Me)

        Select Case Ergasia(12)
            Case 1
                SaveBut.Text = "Εισαγωγή"
            Case 2
                SaveBut.Text = "Μεταβολή"
            Case 3
                SaveBut.Text = "Διαγραφή"
            Case 4
                SaveBut.Text = "Αντιγραφή"
        End Select
        Me.Text = SaveBut.Text & " Παραμέτρων"
        CountCtrls(Me, FldCnt)

        If Ergasia(12) <> 1 Then
            ' The existing row for year Gcode(12) is read in every mode except insert. If the row
            ' is missing, message 8 is shown and Close is posted through BeginInvoke, so the form
            ' closes after Load finishes rather than during it.
            AdoRslt.Open("Select * From Params Where Etos=" & Gcode(12), MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If AdoRslt.RecordCount > 0 Then
                LoadData()
            Else
                ErrMess(8, "", "", 0)
                Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf Me.Close))
            End If
            AdoRslt.Close()
            ' Copy mode skips the usage check, because the copy goes to a new year and leaves the
            ' source untouched.
            If Ergasia(12) <> 4 Then
                AdoRslt.Open("Select Count(*) From Kins Where Ketos=" & Gcode(12), MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                RecUsed = (AdoRslt.Fields(0).Value > 0)
                AdoRslt.Close()
                ' When Kins rows exist for this year and MasterCode is False, every editable
                ' setting is disabled. The loop bounds follow the array sizes: Klash 0–59, Klimaka
                ' and KlimSyn 0–9, Tekna, Yper, ApalFor and ApalPos 0–3, Eee 0–11, and XarPos 0–2.
                If RecUsed And MasterCode = False Then
                    For I = 0 To 59
                        Klash(I).Enabled = False
                        If I <= 9 Then
                            Klimaka(I).Enabled = False
                            KlimSyn(I).Enabled = False
                        End If
                        If I <= 3 Then
                            Tekna(I).Enabled = False
                            Yper(I).Enabled = False
                            ApalFor(I).Enabled = False
                            ApalPos(I).Enabled = False
                        End If
                        If I <= 11 Then
                            Eee(I).Enabled = False
                        End If
                        If I <= 2 Then
                            XarPos(I).Enabled = False
                        End If
                    Next I
                    PosFor.Enabled = False
                    PosEkp.Enabled = False
                    HmAxia.Enabled = False
                    HmPos.Enabled = False
                    RedMisth.Enabled = False
                    RedEis.Enabled = False
                    RedEtos.Enabled = False
                    EEEmon.Enabled = False
                    Klashmon.Enabled = False
                End If
            End If
        End If
        ' Insert mode proposes the year of Sdate and sets every field to "0". It then calls each
        ' field's Leave handler so the defaults get the same formatting as typed input. Yper is
        ' set to "0" without a Leave call.
        If Ergasia(12) = 1 Then
            Etos.Text = Year(Sdate)
            PosFor.Text = "0" : PosFor_Leave(PosFor, New System.EventArgs())
            PosEkp.Text = "0" : PosEkp_Leave(PosEkp, New System.EventArgs())
            HmAxia.Text = "0" : HmAxia_Leave(HmAxia, New System.EventArgs())
            HmPos.Text = "0" : HmPos_Leave(HmPos, New System.EventArgs())
            RedMisth.Text = "0" : RedMisth_Leave(RedMisth, New System.EventArgs())
            RedEis.Text = "0" : RedEis_Leave(RedEis, New System.EventArgs())
            RedEtos.Text = "0" : RedEtos_Leave(RedEtos, New System.EventArgs())
            LockEtos.Text = "0" : LockEtos_Leave(LockEtos, New System.EventArgs())
            LockMon.Text = "0" : LockMon_Leave(LockMon, New System.EventArgs())
            EEEmon.Text = "0" : EEEmon_Leave(EEEmon, New System.EventArgs())
            Klashmon.Text = "0" : Klashmon_Leave(Klashmon, New System.EventArgs())
            Port.Text = "0" : Port_Leave(Port, New System.EventArgs())
            For I = 0 To 59
                If I <= 9 Then
                    Klimaka(I).Text = "0" : Klimaka_Leave(Klimaka(I), New System.EventArgs())
                    KlimSyn(I).Text = "0" : KlimSyn_Leave(KlimSyn(I), New System.EventArgs())
                End If
                If I <= 3 Then
                    Tekna(I).Text = "0" : Tekna_Leave(Tekna(I), New System.EventArgs())
                    Yper(I).Text = "0"
                    ApalFor(I).Text = "0" : ApalFor_Leave(ApalFor(I), New System.EventArgs())
                    ApalPos(I).Text = "0" : ApalPos_Leave(ApalPos(I), New System.EventArgs())
                End If
                If I <= 11 Then
                    Eee(I).Text = "0" : Eee_Leave(Eee(I), New System.EventArgs())
                End If
                If I <= 2 Then
                    XarPos(I).Text = "0" : XarPos_Leave(XarPos(I), New System.EventArgs())
                End If
                Klash(I).Text = "0" : Klash_Leave(Klash(I), New System.EventArgs())
            Next I
        End If
        ' The year can be edited only when inserting or copying, because in change or delete mode
        ' it identifies the row.
        Etos.Enabled = (Ergasia(12) = 1 Or Ergasia(12) = 4)
        ' For a year in use, the save button stays enabled for change but is disabled for delete.
        If RecUsed Then SaveBut.Enabled = (Ergasia(12) <> 3)
        On Error GoTo 0
        Exit Sub
ErrorHandler:
        MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ΠΡΟΣΟΧΗ !!!")
        Resume Next
    End Sub
    ''' <summary>
    ''' Drops the form's reference to AdoRslt before closing.
    ''' </summary>
    Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
        AdoRslt = Nothing : Me.Close()
    End Sub
    ''' <summary>
    ''' Return and Down move to the next field, and Up moves to the previous one, both through
    ''' Lbmodule using the count from CountCtrls. FindTab then shows the page that holds the newly
    ''' focused control.
    ''' </summary>
    Private Sub ParamDt_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Return
                eventArgs.Handled = True
                Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                FindTab()
            Case System.Windows.Forms.Keys.Down
                eventArgs.Handled = True
                Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                FindTab()
            Case System.Windows.Forms.Keys.Up
                eventArgs.Handled = True
                Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                FindTab()
            ' PageUp and PageDown step through the tab pages and wrap at both ends. With five
            ' pages, PageDown on page 4 goes to page 0, and PageUp on page 0 goes to page 4.
            Case System.Windows.Forms.Keys.PageUp
                eventArgs.Handled = True
                If EpiTab.SelectedIndex > 0 Then
                    EpiTab.SelectedIndex = (EpiTab.SelectedIndex - 1)
                Else
                    EpiTab.SelectedIndex = EpiTab.TabPages.Count - 1
                End If
            Case System.Windows.Forms.Keys.PageDown
                eventArgs.Handled = True
                If EpiTab.SelectedIndex < (EpiTab.TabPages.Count - 1) Then
                    EpiTab.SelectedIndex = (EpiTab.SelectedIndex + 1)
                Else
                    EpiTab.SelectedIndex = 0
                End If
            ' Escape and F10 reuse the button handlers, so the keyboard follows the same paths as
            ' the mouse. That includes the Enabled check at the top of SaveBut_Click.
            Case System.Windows.Forms.Keys.Escape
                eventArgs.Handled = True
                ExitBut_Click(ExitBut, New System.EventArgs())
            Case System.Windows.Forms.Keys.F10
                eventArgs.Handled = True
                SaveBut_Click(SaveBut, New System.EventArgs())
                KeyCode = 0
        End Select
    End Sub
    ''' <summary>
    ''' Validates the years, runs the SQL produced by FixSql for the current mode, and reloads the
    ''' parameters. The form closes only if no error was trapped.
    ''' </summary>
    Private Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click
        ' This check is needed because the F10 key calls this handler directly, even when the
        ' button is disabled.
        If Not SaveBut.Enabled Then Exit Sub
        Dim StopIt As Boolean = False
        Dim InsSql As String
        ' Delete mode skips validation. Other modes need a four-character year and a lock year
        ' that is either four characters or zero. For example, LockEtos "0" passes because CShort
        ' gives 0, while "99" has already been reset to "0" by LockEtos_Leave.
        If Ergasia(12) <> 3 Then
            LockEtos_Leave(LockEtos, New System.EventArgs())
            If Len(VB.Trim(Etos.Text)) <> 4 Or (Len(VB.Trim(LockEtos.Text)) <> 4 And CShort(LockEtos.Text) <> 0) Then
                ErrMess(11, "", "", 0) : Exit Sub
            End If
        End If
        On Error GoTo ErrorHandler
        ' InsSql is passed to FixSql, and the text it holds afterwards is sent to MisCon.
        FixSql(InsSql)
        MisCon.Execute(InsSql, , ADODB.CommandTypeEnum.adCmdText)
        ' Lbprog.LoadParam receives the year of Sdate, not the year just saved.
        Lbprog.LoadParam(Year(Sdate))
        On Error GoTo 0
        If Not StopIt Then Close()
        Exit Sub
ErrorHandler:
        ' This one error number shows message 7; any other error is shown. Either way StopIt
        ' keeps the form open. Because of Resume Next, LoadParam also runs after a failed
        ' Execute.
        If Err.Number = -2147217900 Then
            ErrMess(7, "", "", 0)
        Else
            MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ΠΡΟΣΟΧΗ !!!")
        End If
        StopIt = True
        Resume Next
    End Sub
    ''' <summary>
    ''' Chooses the tab page from the focused control's TabIndex. For example, TabIndex 70 falls in
    ''' 65–95 and selects page 2. A TabIndex outside 0–133 leaves the current page unchanged.
    ''' </summary>
    Private Sub FindTab()
        Dim i As Integer = Me.ActiveControl.TabIndex
        If (i >= 0 And i <= 34) Then
            EpiTab.SelectedIndex = 0
        ElseIf (i >= 35 And i <= 64) Then
            EpiTab.SelectedIndex = 1
        ElseIf (i >= 65 And i <= 95) Then
            EpiTab.SelectedIndex = 2
        ElseIf (i >= 96 And i <= 122) Then
            EpiTab.SelectedIndex = 3
        ElseIf (i >= 123 And i <= 133) Then
            EpiTab.SelectedIndex = 4
        End If
    End Sub
End Class
