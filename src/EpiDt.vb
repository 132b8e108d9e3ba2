' Edits one record of the Epi table in a tabbed MDI child form, in the mode held in Ergasia(3): 1
' inserts, 2 updates, 3 deletes and 4 inserts a copy of an existing record. On load, the record
' keyed by Gcode(3) is read into the controls by LoadData. In modes 2 and 3, three other tables
' are searched for the code to decide whether fields, or saving, must be locked. Leave handlers
' normalize each field, and CheckType keeps the two amount fields and the five variable and five
' linked-code slots consistent with the selected type. The form-level KeyDown handles navigation,
' tab switching, F3 lookups and F10 saving, and stores the last key in Keypr so the Activated
' handler can pick up the value chosen in the search or scroll form.
Imports Microsoft.VisualBasic.Compatibility

Public Class EpiDt
    Inherits System.Windows.Forms.Form

#Region "Windows Designer Declitations "
    ''' <summary>
    ''' Holds the edited record and the usage counts during load; each query is opened and closed
    ''' before the next one.
    ''' </summary>
    Private AdoRslt As New ADODB.Recordset
    ''' <summary>
    ''' Separate recordset for LoadEpi, which LoadData calls while AdoRslt is still open on the main
    ''' record.
    ''' </summary>
    Private RstRslt As New ADODB.Recordset
    ''' <summary>
    ''' Last key code seen by EpiDt_KeyDown. It is 0 after Enter, Down, Up and F10 and at load, 114
    ''' after F3, and -1 once Activated has consumed an F3 result.
    ''' </summary>
    Private Keypr As Short
	Private FldCnt As Short
    ''' <summary>
    ''' Window-position slot returned by FindNextWind; 255 means no slot, so the form is centered
    ''' and FormClosing leaves WinPos untouched.
    ''' </summary>
    Private Pos As Byte
    ''' <summary>
    ''' Pipe-terminated list of calculation-field names; GetVarLekt counts entries from 1, so a
    ''' variable value of 3 maps to the third entry.
    ''' </summary>
    Dim Vars As String
    ''' <summary>
    ''' False while a YesNo or EpType list is dropped down, so Up and Down reach the list instead of
    ''' moving between fields.
    ''' </summary>
    Dim KeysEnable As Boolean
    ''' <summary>
    ''' True when the code being edited appears in Kins, KinsIst or Ergaz; it then locks fields and
    ''' blocks deletion.
    ''' </summary>
    Dim RecUsed As Boolean
#End Region

#Region "Constructor"
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Attaches the form to Main as an MDI child before it is shown.
        Me.MdiParent = Main
        Main.Show()
    End Sub
#End Region

#Region "EpAll_CheckStateChanged"
    Private Sub EpAll_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EpAll.CheckStateChanged
        If EpAll.CheckState = CheckState.Checked Then
            EpAll.Text = "Υπολογισμός 14μηνών"
        Else
            EpAll.Text = "Υπολογισμός 12μηνών"
        End If
    End Sub

    Private Sub EpMax_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EpMax.Enter
        ' Selecting the whole text on entry means typing replaces the value instead of appending
        ' to it.
        EpMax.SelectionStart = 0
        EpMax.SelectionLength = EpMax.MaxLength
    End Sub

    Private Sub EpMax_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EpMax.Leave
        FixNumTxt(EpMax, 0, False)
    End Sub
#End Region

#Region "EpPosO_Enter/Leave"

    Private Sub Epposo_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EpPoso.Enter
        EpPoso.SelectionStart = 0
        EpPoso.SelectionLength = EpPoso.MaxLength
    End Sub

    Private Sub Epposo_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EpPoso.Leave
        ' The amount is normalized first so that CheckType, which may overwrite it with "0", sees
        ' a formatted value.
        FixEposo()
        CheckType()
    End Sub

#End Region

#Region "EpPos_Enter/Leave"

    Private Sub Eppos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Eppos.Enter
        Eppos.SelectionStart = 0
        Eppos.SelectionLength = Eppos.MaxLength
    End Sub

    Private Sub Eppos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Eppos.Leave
        FixEpos()
        CheckType()
    End Sub

#End Region

#Region "EpiTab_SelectedIndexChanged"
    Private Sub EpiTab_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EpiTab.SelectedIndexChanged
        Static h As Short = EpiTab.SelectedIndex
        ' Each page owns a TabIndex range (0-4, 5-14, 15-27, the same ranges FindTab uses). Focus
        ' moves only when the active control lies outside the selected page's range, so a tab
        ' change that FindTab itself caused keeps the current field.
        Select Case EpiTab.SelectedIndex
            Case 0
                If Me.ActiveControl.TabIndex < 0 Or Me.ActiveControl.TabIndex > 4 Then
                    ' Only copy mode starts at Epcode here; insert mode also enables Epcode but
                    ' lands on Epper.
                    If Ergasia(3) = 4 Then
                        Epcode.Focus()
                    Else
                        Epper.Focus()
                    End If
                End If
            Case 1
                If Me.ActiveControl.TabIndex < 5 Or Me.ActiveControl.TabIndex > 14 Then
                    If YesNo(0).Enabled Then YesNo(0).Focus()
                End If
            Case 2
                If Me.ActiveControl.TabIndex < 15 Or Me.ActiveControl.TabIndex > 27 Then
                    If EpType.Enabled Then
                        EpType.Focus()
                    Else
                        EpPoso.Focus()
                    End If
                End If
        End Select
        h = EpiTab.SelectedIndex
    End Sub
#End Region

#Region "Epepi_Enter/EpEpi_Leave"

    Private Sub Epepi_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Epepi.Enter
    End Sub

    Private Sub EpEpi_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Epepi.Leave
        Dim Index As Short = Epepi.GetIndex(eventSender)
        ' Linked codes only apply to type 2, so any other type wipes the slot before validation.
        If EpType.SelectedIndex <> 2 Then Epepi(Index).Text = ""
        ' A record may not link to its own code; a blank or self-referencing entry clears both the
        ' code and its description.
        If Epepi(Index).Text = Epcode.Text Or Trim(Epepi(Index).Text) = "" Then
            Epepi(Index).Text = ""
            EpEpiLekt(Index).Text = ""
        End If
        ' Looks the code up in Epi; an unknown code is cleared there too.
        LoadEpi(Index)
    End Sub

#End Region

#Region "Epvar_Leave"

    Private Sub Epvar_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Epvar.Leave
        Dim Index As Short = Epvar.GetIndex(eventSender)
        If EpType.SelectedIndex <> 2 Then Epvar(Index).Text = ""
        If Trim(Epvar(Index).Text) = "" Then
            EpVarLekt(Index).Text = ""
        ElseIf IsNumeric(Epvar(Index).Text) AndAlso Val(Epvar(Index).Text) > 0 And Val(Epvar(Index).Text) <= 9 Then
            GetVarLekt(Index, CShort(Epvar(Index).Text))
        Else
            Epvar(Index).Text = ""
            EpVarLekt(Index).Text = ""
        End If
    End Sub

#End Region

#Region "Find_Click"

    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        ' The slot number comes from the fifth character of the button name: "Find2" targets
        ' Epvar(2), and "Find7" targets Epepi(7 - 5) = Epepi(2).
        Dim Index As Short = CShort(Mid(eventSender.name, 5, 1))
        If EpType.SelectedIndex <> 2 Then Exit Sub
        If Index <= 4 Then
            Epvar(Index).Focus()
            ' Focusing the field first matters because the F3 branch of KeyDown decides what to
            ' open from the active control's name.
            EpiDt_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(Keys.F3))
        Else
            Epepi(Index - 5).Focus()
            EpiDt_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(Keys.F3))
        End If
    End Sub

#End Region

#Region "EpiDt_Activated"
    Private Sub EpiDt_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        If WindowState = FormWindowState.Minimized Then Exit Sub
        ' Keypr is Keys.F3 when F3 was the last key, so this activation is the return from the search
        ' form or from Lbscroll.
        If Keypr = Keys.F3 Then
            Select Case Strings.Left(Me.ActiveControl.Name, 5)
                Case "Epepi"
                    Dim Index As Short = Epepi.GetIndex(Me.ActiveControl)
                    ' Gcode(3) is read as the code picked in the search form, and LoadEpi then
                    ' validates it and fills the description.
                    Epepi(Index).Text = Trim(Gcode(3))
                    LoadEpi(Index)
                    ' After a pick, focus advances to the next slot; the fifth slot wraps back to
                    ' Epper on the first page.
                    If Index < 4 Then
                        Epepi(Index + 1).Focus()
                    Else
                        EpiTab.SelectedIndex = 0
                        Epper.Focus()
                    End If
                Case "Epvar"
                    Dim Index As Short = Epvar.GetIndex(Me.ActiveControl)
                    If ScrSel <> 0 Then
                        ' ScrSel is the 1-based pick from Lbscroll; 0 means nothing was chosen and
                        ' the field is left alone. A pick of 4 is stored as "04", the same
                        ' two-character form FixSql writes.
                        Epvar(Index).Text = "0" & CStr(ScrSel)
                        GetVarLekt(Index, ScrSel)
                        If Index < 4 Then
                            Epvar(Index + 1).Focus()
                        Else
                            Epepi(0).Focus()
                        End If
                    End If
            End Select
            CheckType()
            ' The search result is taken once. A value other than 0 and 114 leaves later
            ' activations alone until a key is pressed.
            Keypr = -1
        End If

        ' Keypr is 0 on the first activation after load and after Enter, Down, Up or F10. In that
        ' state, activation returns to the first page and its first editable field.
        If Keypr = 0 Then
            EpiTab.SelectedIndex = 0
            If Epcode.Enabled = False Then
                Epper.Focus()
            Else
                Epcode.Focus()
            End If
        End If

    End Sub
#End Region

#Region "EpiDt_Load"

    ''' <summary>
    ''' Attached to every control in EpiDt_Load. A click on any control other than a button or a
    ''' Find control reactivates this MDI child.
    ''' </summary>
    Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Strings.Left(sender.Name, 4) <> "Find" Then
            If Not TypeOf sender Is Button Then
                Activate()
            End If
        End If
    End Sub


    Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Activate()
    End Sub

    Private Sub EpiDt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        On Error GoTo ErrorHandler
        Dim i As Byte

        'Letting EpiDt aware of Form Controls clicks
        Dim AllControls As New Collections.Generic.List(Of Control)
        ' GetNextControl with the form as the start walks all controls in tab order, including
        ' those nested inside the tab pages, so the list covers every field.
        Dim NextCtrl As Control = Me.GetNextControl(Me, True)
        AllControls.Add(NextCtrl)
        While Not (NextCtrl Is Nothing)
            NextCtrl = Me.GetNextControl(NextCtrl, True)
            If Not NextCtrl Is Nothing Then
                AllControls.Add(NextCtrl)
            End If
        End While
        For Each ctl As Control In AllControls
            AddHandler ctl.Click, New System.EventHandler(AddressOf ForAll_Click)
        Next

        ' Starting with 0 makes the first Activated event set the initial page and focus.
        Keypr = 0
        KeysEnable = True
        RecUsed = False

        Vars = "Βασικός μισθός|Ασθένεια|Επιδότηση Ασθένειας|Προσαύξηση Δώρου|Πρίμ|Σύνολο Υπερωριών|Σύνολο Αποδοχών|Σύνολο Επιδομάτων Σύμβασης|"

        ' Pos is passed by reference and receives the free window slot.
        FindNextWind(False, Pos)
		If Pos = 255 Then
			Me.Left = (MainClWid - Me.Width) / 2
			Me.Top = (MainClHei - Me.Height) / 2
		Else
			Me.Left = VB6.TwipsToPixelsX(WinPos(1, Pos).Left)
			Me.Top = VB6.TwipsToPixelsY(WinPos(1, Pos).Top)
		End If
		FixColors(Me)

        Select Case Ergasia(3)
            Case 1
                SaveBut.Text = "Εισαγωγή"
            Case 2
                SaveBut.Text = "Μεταβολή"
            Case 3
                SaveBut.Text = "Διαγραφή"
            Case 4
                SaveBut.Text = "Αντιγραφή"
        End Select

        Me.Text = SaveBut.Text & " Επιδόματος"

        CountCtrls(Me, FldCnt)

        If Ergasia(3) <> 1 Then
            ' Modes 2, 3 and 4 all need the existing record. SqlText doubles any quote in the code
            ' so it stays inside the string literal.
            AdoRslt.Open("Select * From Epi Where Epcode='" & SqlText(Gcode(3)) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If AdoRslt.RecordCount > 0 Then
                LoadData()
            Else
                ErrMess(8, "", "", 0)
                ' Close is queued with BeginInvoke so it runs after Load returns rather than in
                ' the middle of it.
                Me.BeginInvoke(New MethodInvoker(AddressOf Close))
            End If
            AdoRslt.Close()
        End If

		' Update and delete locate the row by Epcode, so the code is editable only when a new row
		' is being inserted.
		Epcode.Enabled = Ergasia(3) = 1 Or Ergasia(3) = 4

        If Ergasia(3) = 1 Then

            ' Defaults for a new record; they must be set before the two Leave calls below, which
            ' rely on EpType being 1.
            YesNo(0).SelectedIndex = 1
            YesNo(1).SelectedIndex = 1
            YesNo(2).SelectedIndex = 1
            YesNo(3).SelectedIndex = 0
            YesNo(4).SelectedIndex = 0
            YesNo(5).SelectedIndex = 0
            EpType.SelectedIndex = 1
            EpAll.Checked = True
            EpThl.CheckState = CheckState.Unchecked
            ' Running both Leave handlers formats the amounts and runs CheckType, which with type
            ' 1 zeroes Eppos, clears the slots and enables EpMax.
            Epposo_Leave(EpPoso, New System.EventArgs())
            Eppos_Leave(Eppos, New System.EventArgs())
            EpBeb.CheckState = CheckState.Checked

        ElseIf Ergasia(3) <> 4 Then

            ' Appl.AccSql picks the dialect: 0 uses Instr and 1 uses PatIndex. Both count rows
            ' whose column contains the code anywhere in its text.
            Select Case Appl.AccSql
                Case 0
                    AdoRslt.Open("Select Count(*) From Kins Where Instr(1,KepidCod,'" & SqlText(Gcode(3)) & "')<>0", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                Case 1
                    AdoRslt.Open("Select Count(*) From Kins Where PatIndex('%" & SqlText(Gcode(3)) & "%',KepidCod)<>0", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            End Select
            RecUsed = AdoRslt.Fields(0).Value > 0
            AdoRslt.Close()

			' Each later table is checked only while no use has been found, so the search stops at
			' the first table with a match.
			If Not RecUsed Then
				Select Case Appl.AccSql
					Case 0
						AdoRslt.Open("Select Count(*) From KinsIst Where Instr(1,IepidCod,'" & SqlText(Gcode(3)) & "')<>0", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
					Case 1
						AdoRslt.Open("Select Count(*) From KinsIst Where PatIndex('%" & SqlText(Gcode(3)) & "%',IepidCod)<>0", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
				End Select
				RecUsed = AdoRslt.Fields(0).Value > 0
				AdoRslt.Close()
			End If
			If Not RecUsed Then
				Select Case Appl.AccSql
					Case 0
						AdoRslt.Open("Select Count(*) From Ergaz Where Instr(1,EepidCod,'" & SqlText(Gcode(3)) & "')<>0", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
					Case 1
						AdoRslt.Open("Select Count(*) From Ergaz Where PatIndex('%" & SqlText(Gcode(3)) & "%',EepidCod)<>0", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
				End Select
				RecUsed = AdoRslt.Fields(0).Value > 0
				AdoRslt.Close()
			End If

            ' A used code keeps its type, calculation fields and linked codes locked unless
            ' MasterCode is set; the other fields stay editable.
            If RecUsed And Not MasterCode Then
                EpType.Enabled = False
                Eppos.Enabled = False
                For i = 0 To 9
                    If i <= 5 Then YesNo(i).Enabled = False
                    If i <= 4 Then
                        Epvar(i).Enabled = False
                        Epepi(i).Enabled = False
                    End If
                    Find(i).Enabled = False
                Next

            End If

        End If

        ' RecUsed can only be True in modes 2 and 3, and in mode 3 this disables saving, so a used
        ' code cannot be deleted.
        If RecUsed Then
            SaveBut.Enabled = Ergasia(3) <> 3
        End If
        On Error GoTo 0
        Exit Sub

ErrorHandler:
        ' Resume Next continues with the statement after the failing one, so one failed query does
        ' not stop the rest of the setup.
        MsgBox(CStr(Err.Number) & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        Resume Next
        AdoRslt = Nothing
    End Sub

#End Region

#Region "ExitBut_Click"

    Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
        Close()
    End Sub

#End Region

#Region "EpiDt _KeyDown"

    Private Sub EpiDt_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim SrchFrm As EpiSrch

        ' A new search form is created on every key, but it is only shown by F3 on a linked-code
        ' field.
        SrchFrm = New EpiSrch
        Select Case KeyCode
            Case Keys.Return 'Enter
                eventArgs.Handled = True
                ' Enter always moves to the next field. FindTab then switches to the page that
                ' holds the new active control, and KeysEnable is restored in case a list had been
                ' open.
                Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                FindTab()
                KeyCode = 0
                KeysEnable = True
            Case Keys.Down 'Down
                ' While a list is dropped down, the arrow keys are left to the list.
                If KeysEnable Then
                    eventArgs.Handled = True
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    FindTab()
                    KeyCode = 0
                End If
            Case Keys.Up 'Up
                If KeysEnable Then
                    eventArgs.Handled = True
                    Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    FindTab()
                    KeyCode = 0
                End If
            Case Keys.PageUp ' Pg UP
                eventArgs.Handled = True
                ' Paging wraps around: with three pages, PageUp on page 0 selects page 2, and
                ' PageDown on page 2 selects page 0.
                If EpiTab.SelectedIndex > 0 Then
                    EpiTab.SelectedIndex = EpiTab.SelectedIndex - 1
                Else
                    EpiTab.SelectedIndex = EpiTab.TabPages.Count - 1
                End If
            Case Keys.PageDown ' Pg DOWN
                eventArgs.Handled = True
                If EpiTab.SelectedIndex < EpiTab.TabPages.Count - 1 Then
                    EpiTab.SelectedIndex = EpiTab.SelectedIndex + 1
                Else
                    EpiTab.SelectedIndex = 0
                End If
            Case Keys.Escape ' Esc
                eventArgs.Handled = True
                ExitBut_Click(ExitBut, New System.EventArgs())
            Case Keys.F1 ' F1
                eventArgs.Handled = True
                LoadHelp()
            Case Keys.F3 ' F3		Select Option
                eventArgs.Handled = True
                ' This early exit skips the final Keypr assignment, so an F3 on a type other than
                ' 2 leaves Keypr at its previous value.
                If EpType.SelectedIndex <> 2 Then Exit Sub
                Select Case Strings.Left(Me.ActiveControl.Name, 5)
                    Case "Epepi"
                        ' Lbprog.EpiLoaded is set before showing the search form, so F3 does not
                        ' open a second one while the flag stays True.
                        If Not Lbprog.EpiLoaded Then
                            Lbprog.EpiLoaded = True
                            SrchFrm.MdiParent = Main
                            SrchFrm.Show()
                        End If
                    Case "Epvar"
                        Lbscroll.MdiParent = Main
                        Lbscroll.Show()
                        ' Positions the list 500 twips right of and below the active field, adding
                        ' the form and field offsets in twips.
                        Dim LeftPos As Short = (VB6.PixelsToTwipsX(Me.Left) + VB6.PixelsToTwipsX(Epvar(Epvar.GetIndex(Me.ActiveControl)).Left)) + 500
                        Dim TopPos As Short = (VB6.PixelsToTwipsY(Me.Top) + VB6.PixelsToTwipsY(Epvar(Epvar.GetIndex(Me.ActiveControl)).Top)) + 500
                        Lbscroll.InitScroll(LeftPos, TopPos, "Πεδίο υπολογισμού", Vars, False)
                End Select
                eventArgs.Handled = True
            Case Keys.F10 ' F10
                eventArgs.Handled = True
                SaveBut_Click(SaveBut, New System.EventArgs())
                KeyCode = 0
            Case Else
        End Select
        ' Saving the code here is what lets Activated recognize the return from an F3 search
        ' (114).
        Keypr = KeyCode
    End Sub
#End Region

#Region "EpiDt _FormClosing"

    Private Sub EpiDt_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Frees this form's window slot so a later form can reuse the position.
        If Pos <> 255 Then
            Lbprog.WinPos(1, Pos).Top = 0 : Lbprog.WinPos(1, Pos).Left = 0
        End If
        AdoRslt = Nothing
        RstRslt = Nothing
    End Sub

#End Region

#Region "HlpImg_Click"

    Private Sub HlpImg_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HlpImg.Click

        Dim ReportFrm As InterLinks
        ReportFrm = New InterLinks


        ' Pipe-separated menu entries; PopSelected returns the 1-based choice, and 6 is the last
        ' entry.
        PopStr = "OnLine Βοήθεια|Εργατικά (Internet)|Ασφαλιστικά (Internet)|Συχνές Ερωτήσεις (Internet)|Εκπαιδευτικά Βίντεο (Internet)|Εξοδος|"
        LbPopUp.ShowDialog()
        If PopSelected = 6 Then
            Exit Sub
        Else
            Select Case PopSelected
                Case 1
                    LoadHelp()
                Case 2
                    InterLink = 6
                    ReportFrm.MdiParent = Main
                    ReportFrm.Show()
                Case 3
                    InterLink = 7
                    ReportFrm.MdiParent = Main
                    ReportFrm.Show()
                Case 4
                    InterLink = 8
                    ReportFrm.MdiParent = Main
                    ReportFrm.Show()
                Case 5
                    InterLink = 9
                    InterVideo = True
                    LoadHelp()
            End Select
        End If

        ' Every choice from 2 to 5 ends in InterReport, after InterLink has been set for that
        ' choice.
        If PopSelected > 1 Then
            InterReport()
        End If
    End Sub
#End Region

#Region "SaveBut_Click"

    Private Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click
        Dim Sql As String
        Dim Err1 As Boolean

        ' F10 calls this handler directly, so this check keeps the keyboard from saving when the
        ' button is disabled.
        If SaveBut.Enabled = False Then Exit Sub

        If Ergasia(3) <> 3 Then
            ' Insert, update and copy need a code, a description and a type; delete only needs the
            ' code already loaded.
            If Trim(Epcode.Text) = "" Or Trim(Epper.Text) = "" Or EpType.SelectedIndex = -1 Then
                ErrMess(11, "", "", 0)
                Exit Sub
            End If
        End If
		Err1 = False
		On Error GoTo ErrorHandler

		' FixSql also compacts the slot controls on screen as a side effect.
		FixSql(Sql)
		MisCon.Execute(Sql, , ADODB.CommandTypeEnum.adCmdText)

		On Error GoTo 0
		If Err1 = True Then
			Exit Sub
		End If

		' The form closes only when Execute succeeded; the known error path sets Err1 and returns
		' above.
		Me.Close()
		Exit Sub

ErrorHandler: 
		' This error number shows ErrMess(7) and sets Err1, which keeps the form open. Any other
		' error is shown and the form also stays open.
		If Err.Number = -2147217900 Then
			ErrMess(7, "", "", 0)
			Err1 = True
		Else
			MsgBox(CStr(Err.Number) & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
			Exit Sub
		End If
		Resume Next
	End Sub

#End Region

#Region "FindTab"

    Private Sub FindTab()
        ' Uses the same TabIndex ranges as EpiTab_SelectedIndexChanged; a control outside 0-27
        ' leaves the page unchanged.
        Dim CntrIndex As Integer = Me.ActiveControl.TabIndex

        Select Case True
            Case CntrIndex >= 0 And CntrIndex <= 4
                EpiTab.SelectedIndex = 0
            Case CntrIndex >= 5 And CntrIndex <= 14
                EpiTab.SelectedIndex = 1
            Case CntrIndex >= 15 And CntrIndex <= 27
                EpiTab.SelectedIndex = 2
        End Select

    End Sub

#End Region

#Region "LoadData"

    Private Sub LoadData()
        Dim i As Short
        ' Fields are read by position in the column order of the Insert in FixSql (0 Epcode to 19
        ' EpThl). In copy mode the code is left empty so a new one is entered.
        If Ergasia(3) <> 4 Then Epcode.Text = Trim(AdoRslt.Fields(0).Value)
        Epper.Text = Trim(AdoRslt.Fields(1).Value)
        Epnomos.Text = Trim(AdoRslt.Fields(2).Value)
        YesNo(0).SelectedIndex = AdoRslt.Fields(3).Value
        YesNo(1).SelectedIndex = AdoRslt.Fields(4).Value
        YesNo(2).SelectedIndex = AdoRslt.Fields(5).Value
        YesNo(3).SelectedIndex = AdoRslt.Fields(6).Value
        YesNo(4).SelectedIndex = AdoRslt.Fields(7).Value
        YesNo(5).SelectedIndex = AdoRslt.Fields(13).Value
        EpAll.CheckState = AdoRslt.Fields(14).Value
        EpBeb.CheckState = AdoRslt.Fields(16).Value
        EpMax.Text = AdoRslt.Fields(15).Value
        EpType.SelectedIndex = AdoRslt.Fields(8).Value
        EpKae.Text = Trim(AdoRslt.Fields(17).Value)
        EpCod.Text = Trim(AdoRslt.Fields(18).Value)
        EpThl.CheckState = AdoRslt.Fields(19).Value

        FixLekt()

        ' Epvar holds five 2-character slots and Epepi five 4-character slots. For i = 2, the
        ' variable is characters 5-6 and the linked code is characters 9-12.
        For i = 0 To 4
            Epvar(i).Text = Trim(Mid(AdoRslt.Fields(9).Value, i * 2 + 1, 2))
            If Trim(Epvar(i).Text) <> "" Then GetVarLekt(i, CShort(Epvar(i).Text))
            Epepi(i).Text = Trim(Mid(AdoRslt.Fields(10).Value, i * 4 + 1, 4))
            If Trim(Epepi(i).Text) <> "" Then LoadEpi(i)
        Next

        ' Amounts are stored as whole hundredths: 1250 loads as 12.5, and FixSql multiplies by 100
        ' on save.
        EpPoso.Text = CStr(AdoRslt.Fields(11).Value / 100)
        ' Running the Leave handlers formats both amounts and applies CheckType. This clears the
        ' slots just loaded unless the type is 2, and zeroes whichever amount the type does not
        ' use.
        Epposo_Leave(EpPoso, New System.EventArgs())
        Eppos.Text = CStr(AdoRslt.Fields(12).Value / 100)
        Eppos_Leave(Eppos, New System.EventArgs())
    End Sub

#End Region

#Region "FixSql"

    Private Function SqlText(ByVal Value As String) As String
        ' Doubles each single quote so a value can sit inside a quoted SQL literal; for example,
        ' a'b becomes a''b.
        Return Replace(Value, "'", "''")
    End Function

    Private Sub FixSql(ByRef Sql As String)
        Dim Var As String
        Dim Epi As String
        Dim VarCounter As Byte
        Dim EpiCounter As Byte

        Var = ""
        Epi = ""

        If Ergasia(3) <> 3 Then

            ' Moves a filled later slot up into an empty earlier one. Each pass over slot
            ' VarCounter moves at most one value, either a variable or a linked code, and then
            ' stops scanning.
            For VarCounter = 0 To 3
                For EpiCounter = VarCounter + 1 To 4
                    If Trim(Epvar(VarCounter).Text) = "" And Trim(Epvar(EpiCounter).Text) <> "" Then
                        Epvar(VarCounter).Text = Epvar(EpiCounter).Text
                        Epvar(EpiCounter).Text = ""
                        Exit For
                    ElseIf Trim(Epepi(VarCounter).Text) = "" And Trim(Epepi(EpiCounter).Text) <> "" Then
                        Epepi(VarCounter).Text = Epepi(EpiCounter).Text
                        Epepi(EpiCounter).Text = ""
                        Exit For
                    End If
                Next
            Next

            ' Builds fixed-width strings: variable "3" becomes "03", and an empty slot becomes two
            ' spaces, giving 10 characters. Linked codes are padded to 4 characters each, giving
            ' 20.
            For VarCounter = 0 To 4
                If Trim(Epvar(VarCounter).Text) <> "" Then
                    Var = Var & Strings.Right("0" & Trim(Epvar(VarCounter).Text), 2)
                Else
                    Var = Var + Space(2)
                End If
                If Trim(Epepi(VarCounter).Text) <> "" Then
                    Epi = Epi & Epepi(VarCounter).Text & Space(4 - Len(Trim(Epepi(VarCounter).Text)))
                Else
                    Epi = Epi + Space(4)
                End If
            Next
        End If

        Select Case Ergasia(3)
            Case 1, 4
                ' Copy mode shares this Insert with insert mode. An empty Epnomos is written as a
                ' single space, and the amounts are converted to whole hundredths.
                Sql = "Insert Into Epi (Epcode,Epper,Epnomos,Epasf,Epfmy,Eptakt,Epefap,Epyper,Eptype,Epvar,Epepi,Epposo,Eppos,EpEidos,EpAll,EpMax,EpBeb,EpKae,EpCod,EpThl)" & " Values ('" & SqlText(Epcode.Text) & "','" & SqlText(Epper.Text) & "','" & IIf(Epnomos.Text <> "", SqlText(Epnomos.Text), " ") & "'," & CStr(YesNo(0).SelectedIndex) & "," & CStr(YesNo(1).SelectedIndex) & "," & CStr(YesNo(2).SelectedIndex) & "," & CStr(YesNo(3).SelectedIndex) & "," & CStr(YesNo(4).SelectedIndex) & "," & CStr(EpType.SelectedIndex) & ",'" & SqlText(Var) & "','" & SqlText(Epi) & "'," & CStr(CLng(CDbl(EpPoso.Text) * 100)) & "," & CStr(CLng(CDbl(Eppos.Text) * 100)) & "," & CStr(YesNo(5).SelectedIndex) & "," & CStr(EpAll.CheckState) & "," & CStr(Val(EpMax.Text)) & "," & CStr(EpBeb.CheckState) & ",'" & SqlText(EpKae.Text) & "','" & SqlText(EpCod.Text) & "'," & CStr(EpThl.CheckState) & ")"
            Case 2
                ' Epcode is never changed here; it only selects the row to update.
                Sql = "Update Epi Set Epper='" & SqlText(Epper.Text) & "',EpNomos='" & IIf(Epnomos.Text <> "", SqlText(Epnomos.Text), " ") & "',Epasf=" & CStr(YesNo(0).SelectedIndex) & _
                  ",Epfmy=" & CStr(YesNo(1).SelectedIndex) & ",Eptakt=" & CStr(YesNo(2).SelectedIndex) & _
                  ",Epefap=" & CStr(YesNo(3).SelectedIndex) & ",Epyper=" & CStr(YesNo(4).SelectedIndex) & ",Eptype=" & CStr(EpType.SelectedIndex) & _
                  ",Epvar='" & SqlText(Var) & "',Epepi='" & SqlText(Epi) & "',Epposo=" & CStr(CLng(CDbl(EpPoso.Text) * 100)) & _
                  ",Eppos=" & CStr(CLng(CDbl(Eppos.Text) * 100)) & _
                  ",EpEidos=" & CStr(YesNo(5).SelectedIndex) & _
                  ",EpAll=" & CStr(EpAll.CheckState) & _
                  ",EpMax=" & CStr(Val(EpMax.Text)) & _
                  ",EpBeb=" & CStr(EpBeb.CheckState) & _
                  ",EpKae='" & SqlText(EpKae.Text) & _
                  "',EpCod='" & SqlText(EpCod.Text) & _
                  "',EpThl=" & CStr(EpThl.CheckState) & _
                  " Where Epcode='" & SqlText(Epcode.Text) & "'"
            Case 3
                ' Delete needs only the code, which is why FixSql skips building the slot strings
                ' in mode 3.
                Sql = "Delete From Epi" & " Where Epcode='" & SqlText(Epcode.Text) & "'"
        End Select
    End Sub

#End Region

#Region "LoadEpi"

    Private Sub LoadEpi(ByVal Index As Short)

        If Trim(Epepi(Index).Text) = "" Then
            Epepi(Index).Text = ""
        Else
            ' Fills the description from the Epper column of the referenced record; a code with no
            ' match is cleared.
            RstRslt.Open("Select Epper From Epi" & " Where Epcode='" & SqlText(Epepi(Index).Text) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If RstRslt.RecordCount > 0 Then
                EpEpiLekt(Index).Text = RstRslt.Fields(0).Value
            Else
                Epepi(Index).Text = ""
                EpEpiLekt(Index).Text = ""
            End If
            RstRslt.Close()
        End If
    End Sub

#End Region

#Region "YesNo_"

    Private Sub YesNo_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles YesNo.DropDown
        ' Cleared here and restored in the Leave handler, so the arrow keys stay inside an open
        ' list until the field is left.
        KeysEnable = False
    End Sub

    Private Sub YesNo_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles YesNo.Leave
        ' Whenever YesNo(3) is set to its second option, YesNo(2) is forced back to its first.
        If YesNo(3).SelectedIndex = 1 Then YesNo(2).SelectedIndex = 0
        KeysEnable = True
    End Sub

#End Region

#Region "EpType_"

    Private Sub Eptype_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EpType.DropDown
        KeysEnable = False
    End Sub

    Private Sub Eptype_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EpType.Leave
        KeysEnable = True
        CheckType()
    End Sub

#End Region

#Region "GetVarLekt"

    ''' <summary>
    ''' Pos here is a parameter that hides the form's Pos field; it is only read.
    ''' </summary>
    Private Sub GetVarLekt(ByVal Index As Short, ByRef Pos As Short)
        Dim Cntr As Short
        Dim Begn As Short
        Dim Endp As Short

        Begn = 1
        Cntr = 0

        ' Counts pipes until the Pos-th one is reached. For Pos = 1, Begn stays 1 and the first
        ' name is taken; for Pos = 3, Begn is just past the second pipe.
        Do
            Endp = InStr(Begn, Vars, "|")
            If Endp <> 0 Then Cntr = Cntr + 1
            If Cntr = Pos Then
                Exit Do
            Else
                Begn = Endp + 1
            End If
        Loop While Endp <> 0
        ' When Pos is beyond the number of entries, Endp ends at 0 and the description keeps its
        ' previous text.
        If Endp <> 0 Then EpVarLekt(Index).Text = Mid(Vars, Begn, Endp - Begn)
    End Sub

#End Region

#Region "CheckType"

    Private Sub CheckType()
        Dim i As Byte

        ' Types other than 2 use only EpPoso, so Eppos is zeroed and all ten slots are cleared.
        ' Type 2 uses Eppos and the slots, so EpPoso is zeroed.
        Select Case EpType.SelectedIndex
            Case 0, 1, 3, 4
                Eppos.Text = "0"
                FixEpos()
                For i = 0 To 4
                    Epvar(i).Text = ""
                    EpVarLekt(i).Text = ""
                    Epepi(i).Text = ""
                    EpEpiLekt(i).Text = ""
                Next
            Case 2
                EpPoso.Text = "0"
                FixEposo()
        End Select
        FixLekt()
        ' The maximum applies only to type 1; every other type disables it.
        EpMax.Enabled = EpType.SelectedIndex = 1
    End Sub

#End Region

#Region "FixEposo/Eppos"

    Private Sub FixEposo()
        FixNumTxt(EpPoso, 2, True)
    End Sub

    Private Sub FixEpos()
        FixNumTxt(Eppos, 2, True)
    End Sub

#End Region

#Region "FixLekt"

    Private Sub FixLekt()
        ' Only type 4 changes the caption of Lbl(9).
        If EpType.SelectedIndex <> 4 Then
            Lbl(9).Text = "Αξία επιδόματος:"
        Else
            Lbl(9).Text = "Ωρες πριμ:"
        End If
    End Sub

#End Region

#Region "LoadHelp"

    Private Sub LoadHelp()
        HlpFlName = "EpiDt" : HlpScrName = "Διαχείριση Επιδομάτων"
        ' MasterCode users get the help editor, and everyone else gets the read-only help viewer.
        If MasterCode Then
            HelpEdit.MdiParent = Main
            HelpEdit.Show()
        Else
            HelpShow.MdiParent = Main
            HelpShow.Show()
        End If
    End Sub

#End Region

End Class
