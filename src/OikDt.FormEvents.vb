' Handles the events of a data-entry form: date boxes, calendar buttons, lookup buttons, keyboard
' navigation, loading, activation and closing. Edited values are copied into the shared Kin record
' through LoadFrmToKin. Lookups work in two steps: F3 or a Find button opens a search window
' chosen by the focused control's name. When this form is activated again with KeyPr still F3, the
' result is read back from a Gcode slot. Load sets KeyPr to 999 when Gcode(19) already holds a
' record, so the first activation loads that record as if F3 had been pressed on Oetos. FindTab
' keeps the visible tab page in step with the focused control's TabIndex.
Option Strict Off
Option Explicit On

Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class OikDt
    Inherits System.Windows.Forms.Form

    Public WithEvents OresBut As System.Windows.Forms.Button

    Public WithEvents PrtSymb As System.Windows.Forms.Button

    ''' <summary>
    ''' Aapo is a control array, so GetIndex finds which box raised the event. Selecting from 0 for
    ''' MaxLength characters selects the whole text, so typing replaces the old date.
    ''' </summary>
    Private Sub Aapo_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Aapo.Enter
        Dim Index As Short = Aapo.GetIndex(eventSender)
        Aapo(Index).SelectionStart = 0
        Aapo(Index).SelectionLength = Aapo(Index).MaxLength
    End Sub

    ''' <summary>
    ''' The date is trimmed and checked with FixDate. Kin is only updated when the result differs
    ''' from the stored value, so tabbing through an unchanged box changes nothing.
    ''' </summary>
    Private Sub Aapo_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Aapo.Leave
        Dim Index As Short = Aapo.GetIndex(eventSender)
        Dim tt As String
        tt = Trim(Aapo(Index).Text)
        ' VB's And does not short-circuit, so FixDate also runs on empty text, but only a
        ' non-empty value it rejects is blanked.
        If tt <> "" And Not FixDate(tt) Then tt = ""
        Aapo(Index).Text = tt
        ' A changed date sets OlockApd to its second entry and copies the whole form into Kin.
        If Aapo(Index).Text <> Kin.Aapo(Index) Then
            OlockApd.SelectedIndex = 1
            LoadFrmToKin()
        End If
    End Sub

    Private Sub Aeos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Aeos.Enter
        Dim Index As Short = Aeos.GetIndex(eventSender)
        Aeos(Index).SelectionStart = 0
        Aeos(Index).SelectionLength = Aeos(Index).MaxLength
    End Sub

    ''' <summary>
    ''' Works the same way as Aapo_Leave, for the Aeos array, and compares against Kin.Aeos.
    ''' </summary>
    Private Sub Aeos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Aeos.Leave
        Dim Index As Short = Aeos.GetIndex(eventSender)
        Dim tt As String
        tt = Trim(Aeos(Index).Text)
        If tt <> "" And Not FixDate(tt) Then tt = ""
        Aeos(Index).Text = tt
        If Aeos(Index).Text <> Kin.Aeos(Index) Then
            OlockApd.SelectedIndex = 1
            LoadFrmToKin()
        End If
    End Sub

    ''' <summary>
    ''' Leaving a code box looks the code up and fills its description, or clears both.
    ''' </summary>
    Private Sub Aika_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Aika.Leave
        Dim Index As Short = Aika.GetIndex(eventSender)
        LoadIka(Index)
    End Sub

    ''' <summary>
    ''' One control array of calendar buttons serves four target arrays: indexes 0–7 go to Odiast,
    ''' 8–11 to OasthDt, 12–14 to Aapo and 15–17 to Aeos. A disabled target exits before Kin is
    ''' touched. Otherwise the modal Lbcalendar sets Lbprog.Wdate, which is copied into the target.
    ''' </summary>
    Private Sub Cal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cal.Click
        Dim Index As Short = Cal.GetIndex(eventSender)

        Select Case Index
            Case 0 To 7
                If Odiast(Index).Enabled Then
                    Lbcalendar.ShowDialog()
                    ' Characters 4–5 of the picked date are compared with the month box. For
                    ' example, with Omonth "3" a date with "04" there is discarded, because only
                    ' dates in the entry month are allowed.
                    If Val(Mid(Lbprog.Wdate, 4, 2)) <> Val(Omonth.Text) Then Lbprog.Wdate = ""
                    Odiast(Index).Text = Lbprog.Wdate
                    If Not CheckDiast() Then Odiast(Index).Text = ""
                    ' Setting Text in code does not raise Leave, so the Odiast leave logic is
                    ' called directly.
                    Odiast_Leave(Odiast(Index), New System.EventArgs())
                    ' Odiast boxes come in pairs. An even index moves to its partner, and an odd
                    ' index moves to Ohmeres((Index-1)/2), for example 3 goes to Ohmeres(1) and 7
                    ' to Ohmeres(3).
                    Select Case Index
                        Case 0, 2, 4, 6
                            Odiast(Index + 1).Focus()
                        Case Else
                            Ohmeres(CShort((Index - 1) / 2)).Focus()
                    End Select
                Else
                    Exit Sub
                End If
            Case 8 To 11
                If OasthDt(Index - 8).Enabled Then
                    Lbcalendar.ShowDialog()
                    OasthDt(Index - 8).Text = Lbprog.Wdate
                    ' Index 8 focuses OasthDt(1) and 10 focuses OasthDt(3). Index 9 goes to
                    ' OflAsth(0) and 11 to OflAsth(1).
                    Select Case Index
                        Case 8, 10
                            OasthDt(Index - 7).Focus()
                        Case Else
                            OflAsth(CShort((Index - 9) / 2)).Focus()
                    End Select
                Else
                    Exit Sub
                End If
            Case 12 To 14
                If Aapo(Index - 12).Enabled Then
                    Lbcalendar.ShowDialog()
                    Aapo(Index - 12).Text = Lbprog.Wdate
                    Aeos(Index - 12).Focus()
                Else
                    Exit Sub
                End If
            ' Index 15 moves on to ApdType(1), 16 to ApdType(2), and 17, the last one, to Otriet.
            Case 15 To 17
                If Aeos(Index - 15).Enabled Then
                    Lbcalendar.ShowDialog()
                    Aeos(Index - 15).Text = Lbprog.Wdate
                    Aeos(Index - 15).Focus()
                    If Index < 17 Then
                        ApdType(Index - 14).Focus()
                    Else
                        Otriet.Focus()
                    End If
                Else

                    Exit Sub
                End If
        End Select
        ' Reached after every enabled case, and also for an index outside 0–17, so the form is
        ' always copied into Kin after a calendar pick.
        Call LoadFrmToKin()

    End Sub

    ''' <summary>
    ''' The button index is the fifth character of the sender's name, for example "Find3" gives 3,
    ''' so only single-digit suffixes work. Each case focuses its target and simulates F3, so
    ''' KeyDown opens the search window that matches the focused control.
    ''' </summary>
    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        Dim Index As Short = CShort(Mid(eventSender.name, 5, 1))
        Select Case Index
            Case 0
                If Oetos.Enabled Then
                    Oetos.Focus()
                    OikDt_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
                Else
                    Exit Sub
                End If
            Case 1
                If Ccode.Enabled Then
                    Ccode.Focus()
                    OikDt_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
                Else
                    Exit Sub
                End If
            Case 2
                If Pcode.Enabled Then
                    Pcode.Focus()
                    OikDt_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
                Else
                    Exit Sub
                End If
            Case 3
                If Jcode.Enabled Then
                    Jcode.Focus()
                    OikDt_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
                Else
                    Exit Sub
                End If
            Case 4
                If Ecode.Enabled Then
                    Ecode.Focus()
                    OikDt_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
                Else
                    Exit Sub
                End If
            ' Indexes 5 and 6 map to OepidCod(0) and OepidCod(1), and 7–9 map to Aika(0)–Aika(2).
            Case 5 To 6
                If OepidCod(Index - 5).Enabled Then
                    OepidCod(Index - 5).Focus()
                    OikDt_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
                Else
                    Exit Sub
                End If
            Case 7 To 9
                If Aika(Index - 7).Enabled Then
                    Aika(Index - 7).Focus()
                    OikDt_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
                Else
                    Exit Sub
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Runs each time the form regains focus, including when a search window closes. KeyPr holds
    ''' the last key from KeyDown, so F3 here means a lookup result is waiting in Gcode.
    ''' </summary>
    Private Sub OikDt_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
        ' 999 is set only by Load when a record was passed in. It is turned into an F3 on Oetos so
        ' the branch below loads that record.
        If KeyPr = 999 Then
            Oetos.Focus()
            KeyPr = System.Windows.Forms.Keys.F3
        End If
        If KeyPr = System.Windows.Forms.Keys.F3 Then
            Dim Index As Short
            Select Case Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5)
                Case "Oetos", "Omont"
                    ' Gcode(19) is a fixed-width record: characters 1–10 Ccode, 11–20 Pcode, 21–30
                    ' Jcode, 31–40 Ecode, 41–44 year, 45–46 month, and 47 a flag for Oapod.
                    If Gcode(19) <> "" Then
                        ' A record passed in at load (PrtLoad) keeps the form and runs Ccode's
                        ' leave logic. A search result clears the form first.
                        If Not PrtLoad Then ClrAll()
                        Ccode.Text = Trim(Microsoft.VisualBasic.Mid(Gcode(19), 1, 10))
                        If PrtLoad Then Ccode_Leave(Ccode, New System.EventArgs())
                        Pcode.Text = Trim(Microsoft.VisualBasic.Mid(Gcode(19), 11, 10))
                        Pcode_Leave(Pcode, New System.EventArgs())
                        Jcode.Text = Trim(Microsoft.VisualBasic.Mid(Gcode(19), 21, 10))
                        Jcode_Leave(Jcode, New System.EventArgs())
                        Ecode.Text = Trim(Microsoft.VisualBasic.Mid(Gcode(19), 31, 10))
                        Oetos.Text = Microsoft.VisualBasic.Mid(Gcode(19), 41, 4)
                        Omonth.Text = Microsoft.VisualBasic.Mid(Gcode(19), 45, 2)
                        ' Val gives 0 for "0" or a non-digit, so only a nonzero digit selects the
                        ' second Oapod entry.
                        If Val(Microsoft.VisualBasic.Mid(Gcode(19), 47, 1)) = 0 Then
                            Oapod.SelectedIndex = 0
                        Else
                            Oapod.SelectedIndex = 1
                        End If
                        ' The parameters for the year are loaded and locks are applied before
                        ' Ecode_Leave runs, so that handler sees them.
                        Call Lbprog.LoadParam(Val(Oetos.Text))
                        Call FixLocks()
                        Ecode_Leave(Ecode, New System.EventArgs())
                    Else
                        Call FixLocks()
                        Pcode.Focus()
                    End If

                ' Each lookup takes its result from its own Gcode slot (0, 18, 17, 11, 3, 2). The
                ' Pcode and Ecode results take characters 11–20 of their slot, and focus then
                ' moves to the next field.
                Case "Ccode"
                    If Trim(Gcode(0)) <> "" Then Ccode.Text = Trim(Gcode(0))
                    Call FixLocks()
                    Pcode.Focus()
                Case "Pcode"
                    If Trim(Gcode(18)) <> "" Then Pcode.Text = Trim(Microsoft.VisualBasic.Mid(Gcode(18), 11, 10))
                    Call FixLocks()
                    Jcode.Focus()
                Case "Jcode"
                    If Trim(Gcode(17)) <> "" Then Jcode.Text = Trim(Gcode(17))
                    Call FixLocks()
                    Ecode.Focus()
                Case "Ecode"
                    If Trim(Gcode(11)) <> "" Then Ecode.Text = Trim(Microsoft.VisualBasic.Mid(Gcode(11), 11, 10))
                    Call FixLocks()
                    Oapod.Focus()

                ' OepidCod(0) moves to OepidCod(1), and OepidCod(1) moves to OdtAsth(0).
                Case "Oepid"
                    Index = OepidCod.GetIndex(Me.ActiveControl)
                    If Trim(Gcode(3)) <> "" Then
                        OepidCod(Index).Text = Trim(Gcode(3))
                        OepidCod_Leave(OepidCod.Item(Index), New System.EventArgs())
                    End If
                    Call FixLocks()
                    If Index < 1 Then
                        OepidCod(Index + 1).Focus()
                    Else
                        OdtAsth(0).Focus()
                    End If
                Case "Aika"
                    Index = Aika.GetIndex(Me.ActiveControl)
                    If Trim(Gcode(2)) <> "" Then
                        Aika(Index).Text = Trim(Gcode(2))
                        Call LoadIka(Index)
                    End If
                    Call FixLocks()
                    ' Aika(0) and Aika(1) move to ApdType(1) and ApdType(2), and Aika(2) moves to
                    ' Otriet.
                    If Index <= 1 Then
                        ApdType(Index + 1).Focus()
                    Else
                        Otriet.Focus()
                    End If
            End Select
        End If
        ' KeyPr is 0 after a fresh load or after Return, so focus returns to the first page and
        ' Pcode.
        If KeyPr = 0 Then
            OikTab.SelectedIndex = 0
            If Pcode.Enabled Then Pcode.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Fills the description next to an Aika code from the Ika table. An unknown code clears both
    ''' boxes, so only codes that exist stay.
    ''' </summary>
    Private Sub LoadIka(ByVal Index As Short)
        Dim RsIk As New ADODB.Recordset

        If Trim(Aika(Index).Text) = "" Then
            AikaPer(Index).Text = ""
        Else
            ' Single quotes are doubled so the code stays inside the SQL literal. The keyset
            ' cursor gives a usable RecordCount.
            RsIk.Open("Select Iper From Ika Where Icode='" & Replace(Aika(Index).Text, "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly, -1)
            If RsIk.RecordCount > 0 Then
                AikaPer(Index).Text = RsIk.Fields(0).Value
            Else
                Aika(Index).Text = ""
                AikaPer(Index).Text = ""
            End If
            RsIk.Close()
            RsIk = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Attached to every control in Load. Clicking any control other than a button or a Find
    ''' control activates the form. Name is late-bound because Option Strict is off.
    ''' </summary>
    Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not (Microsoft.VisualBasic.Left(sender.Name, 4) = "Find" Or TypeOf sender Is System.Windows.Forms.Button) Then Me.Activate()
    End Sub

    Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Me.Activate()
    End Sub

    ''' <summary>
    ''' Kin is initialized before anything else, because the code below writes into it.
    ''' </summary>
    Private Sub OikDt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Kin.Initialize()

        Dim AllControls As New List(Of Control)

        ' GetNextControl walks the tab order forward through nested containers, so controls inside
        ' tabs and panels are collected too.
        Dim Ctrl As Control = Me.GetNextControl(Me, True)

        AllControls.Add(Ctrl)

        Do Until Ctrl Is Nothing
            Ctrl = Me.GetNextControl(Ctrl, True)
            If Not Ctrl Is Nothing Then AllControls.Add(Ctrl)
        Loop

        For Each EachCtrl As Control In AllControls
            AddHandler EachCtrl.Click, AddressOf Me.ForAll_Click
        Next


        ' The shared flags and page counters are reset on each load. AsthPos -1 marks that no
        ' position is selected.
        KeyPr = 0
        KeysEnable = True
        CompSel = False
        SelOikodom = True
        KapdPage = 0
        Ksymbpage = 0
        AsthPos(0) = -1
        AsthPos(1) = -1
        AsthDt(0) = 0
        AsthDt(1) = 0

        ' FindNextWind returns a window slot in Pos. The value 255 means no slot, so the form is
        ' centred in the main client area. Otherwise the stored twips position is converted to
        ' pixels.
        FindNextWind(False, Pos)
        If Pos = 255 Then
            Me.Left = (MainClWid - Me.Width) / 2
            Me.Top = (MainClHei - Me.Height) / 2
        Else
            Me.Left = VB6.TwipsToPixelsX(WinPos(0, Pos).Left)
            Me.Top = VB6.TwipsToPixelsY(WinPos(0, Pos).Top)
        End If

        FixColors(Me)
        ' FldCnt is the field count that Lbmodule.KeyDown and KeyUp use to move between fields.
        CountCtrls(Me, FldCnt)

        PrtLoad = Gcode(19) <> ""
        ' With no record passed in, the entry starts on the year and month of Sdate. Ccode is
        ' editable only when no Scomp is set, and otherwise it is fixed to Scomp with its
        ' description filled by LoadFrmComp.
        If Gcode(19) = "" Then
            Kin.Ketos = CStr(Year(Sdate))
            Oetos.Text = Kin.Ketos
            Kin.Kmonth = CStr(Month(Sdate))
            Omonth.Text = Kin.Kmonth
            Kin.Kapod = 0
            Ergasia(19) = 0
            Ccode.Enabled = Scomp = ""
            Cepon.Enabled = Ccode.Enabled
            Ccode.Text = ""
            Cepon.Text = ""
            Kin.Ccode = ""
            Ccode.Text = Scomp
            LoadFrmComp(Me, Ccode.Text, Cepon.Text)
            Pcode.Text = ""
            Pper.Text = ""
            Kin.Pcode = ""
            Jcode.Text = ""
            Jper.Text = ""
            Kin.Jcode = ""
            Ecode.Text = ""
            Eepon.Text = ""
            Eonoma.Text = ""
            EonomPat.Text = ""
            Kin.Ecode = ""
            ' Kin is zeroed, locks are applied, and then the empty record is pushed into the form.
            Call ZeroKinRec(Kin, True)
            Call FixLocks()
            LoadKinToFrm()
        Else
            ' The record passed in is loaded later by OikDt_Activated, not here.
            KeyPr = 999
        End If
        Call FixYperLbls()

    End Sub

    ''' <summary>
    ''' KeyData divided by &amp;H10000 leaves the modifier bits: 1 for Shift, 2 for Control, 4 for
    ''' Alt. For example, Ctrl+PageDown is &amp;H20022, which gives 2. So the first block handles
    ''' unmodified keys and the second handles Control alone.
    ''' </summary>
    Private Sub OikDt_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Shift = 0 Then
            Select Case KeyCode
                ' Return always moves to the next field and shows its tab page. It sets KeyCode to
                ' 0, so KeyPr becomes 0, and it turns arrow navigation back on.
                Case System.Windows.Forms.Keys.Return
                    eventArgs.Handled = True
                    If Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5) = "Ecode" Then Call FixLocks()
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    FindTab()
                    KeyCode = 0
                    KeysEnable = True
                ' Up and Down move between fields only while KeysEnable is true, so other code can
                ' turn arrow navigation off.
                Case System.Windows.Forms.Keys.Down
                    If Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5) = "Ecode" Then Call FixLocks()
                    If KeysEnable Then
                        eventArgs.Handled = True
                        Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                        FindTab()
                        KeyCode = 0
                    End If
                Case System.Windows.Forms.Keys.Up
                    If Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5) = "Ecode" Then Call FixLocks()
                    If KeysEnable Then
                        eventArgs.Handled = True
                        Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                        FindTab()
                        KeyCode = 0
                    End If
                ' PageUp and PageDown cycle through the tab pages and wrap at either end.
                Case System.Windows.Forms.Keys.PageUp
                    eventArgs.Handled = True
                    If OikTab.SelectedIndex > 0 Then
                        OikTab.SelectedIndex = OikTab.SelectedIndex - 1
                    Else
                        OikTab.SelectedIndex = OikTab.TabPages.Count - 1
                    End If
                Case System.Windows.Forms.Keys.PageDown
                    eventArgs.Handled = True
                    If OikTab.SelectedIndex < OikTab.TabPages.Count - 1 Then
                        OikTab.SelectedIndex = OikTab.SelectedIndex + 1
                    Else
                        OikTab.SelectedIndex = 0
                    End If
                ' If fields are not being edited, or a record was passed in, Escape clears the
                ' codes in Kin and closes the form. Otherwise it only clears the form and stays
                ' open.
                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True
                    If Not EnFld Or PrtLoad Then
                        Kin.Ccode = ""
                        Kin.Pcode = ""
                        Kin.Jcode = ""
                        EnFld = False
                        Call ExitBut_Click(ExitBut, New System.EventArgs())
                    Else
                        ClrAll()
                        Call FixLocks()
                    End If
                Case System.Windows.Forms.Keys.F1
                    eventArgs.Handled = True
                    LoadHelp()
                Case System.Windows.Forms.Keys.F2
                    eventArgs.Handled = True
                    If DelBut.Enabled Then DelBut_Click(DelBut, New System.EventArgs())
                ' The search window is chosen by the first five letters of the focused control's
                ' name and opened as a child of Main. Its result comes back through Gcode when
                ' this form is activated again.
                Case System.Windows.Forms.Keys.F3
                    eventArgs.Handled = True
                    Select Case Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5)
                        Case "Oetos", "Omont"
                            OikSrch.MdiParent = Main
                            OikSrch.Show()
                        Case "Ccode"
                            LbCompSrch.MdiParent = Main
                            LbCompSrch.Show()
                        Case "Pcode"
                            ProSrch.MdiParent = Main
                            ProSrch.Show()
                        Case "Jcode"
                            JobSrch.MdiParent = Main
                            JobSrch.Show()
                        Case "Ecode"
                            ErgSrch.MdiParent = Main
                            ErgSrch.Show()
                        Case "Oepid"
                            EpiSrch.MdiParent = Main
                            EpiSrch.Show()
                        Case "Aika"
                            IkaSrch.MdiParent = Main
                            IkaSrch.Show()
                    End Select
                Case System.Windows.Forms.Keys.F8
                    eventArgs.Handled = True
                    ' Recalculation is only offered on the second tab page.
                    If OikTab.SelectedIndex = 1 And ReCalcBut.Enabled Then Call ReCalcBut_Click(ReCalcBut, New System.EventArgs())
                Case System.Windows.Forms.Keys.F10
                    eventArgs.Handled = True
                    If SaveBut.Enabled Then Call SaveBut_Click(SaveBut, New System.EventArgs())
                    KeyCode = 0
            End Select
        End If

        ' On the third page, Ctrl+PageUp and Ctrl+PageDown both switch Ksymbpage between its two
        ' pages. The form is saved into Kin before the switch and reloaded after it, so the page
        ' being left keeps its edits. On the fourth page they step through records with PrevApd
        ' and NextApd.
        If Shift = 2 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.PageUp
                    eventArgs.Handled = True
                    If OikTab.SelectedIndex = 2 Then
                        LoadFrmToKin()
                        If Ksymbpage = 0 Then
                            Ksymbpage = 1
                        Else
                            Ksymbpage = 0
                        End If
                        LoadKinToFrm()
                    End If
                    If OikTab.SelectedIndex = 3 Then PrevApd_Click(PrevApd, New System.EventArgs())
                Case System.Windows.Forms.Keys.PageDown
                    eventArgs.Handled = True
                    If OikTab.SelectedIndex = 2 Then
                        LoadFrmToKin()
                        If Ksymbpage = 0 Then
                            Ksymbpage = 1
                        Else
                            Ksymbpage = 0
                        End If
                        LoadKinToFrm()
                    End If
                    If OikTab.SelectedIndex = 3 Then NextApd_Click(NextApd, New System.EventArgs())
            End Select
        End If

        ' Stores the key for OikDt_Activated. An F3 stays stored, so the next activation reads the
        ' search result.
        KeyPr = KeyCode

    End Sub

    ''' <summary>
    ''' Maps the focused control's TabIndex range to its page: 0–76, 77–101, 102–135 and 136–170 go
    ''' to pages 0–3. Any other value leaves the page unchanged.
    ''' </summary>
    Private Sub FindTab()
        If Me.ActiveControl.TabIndex >= 0 And Me.ActiveControl.TabIndex <= 76 Then
            OikTab.SelectedIndex = 0
        ElseIf Me.ActiveControl.TabIndex >= 77 And Me.ActiveControl.TabIndex <= 101 Then
            OikTab.SelectedIndex = 1
        ElseIf Me.ActiveControl.TabIndex >= 102 And Me.ActiveControl.TabIndex <= 135 Then
            OikTab.SelectedIndex = 2
        ElseIf Me.ActiveControl.TabIndex >= 136 And Me.ActiveControl.TabIndex <= 170 Then
            OikTab.SelectedIndex = 3
        End If
    End Sub

    ''' <summary>
    ''' Any failing statement before On Error GoTo 0 is skipped through Resume Next, for example
    ''' closing RstRslt when it is not open. Gcode(19) is cleared so the next opening starts empty,
    ''' and the stored window slot is reset.
    ''' </summary>
    Private Sub OikDt_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim Cancel As Boolean = eventArgs.Cancel
        On Error GoTo fLab
        CompSel = True
        SelOikodom = False
        Gcode(19) = ""
        RstRslt.Close()
        If Pos <> 255 Then
            WinPos(1, Pos).Top = 0
            WinPos(1, Pos).Left = 0
        End If
        On Error GoTo 0

        AdoRslt = Nothing
        RstRslt = Nothing
        Exit Sub
fLab:
        Resume Next
    End Sub

    Private Sub HlpImg_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HlpImg.Click
        LoadHelp()
    End Sub

    ''' <summary>
    ''' Selects the whole text on entry, like the date boxes.
    ''' </summary>
    Private Sub Oanadrom_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Oanadrom.Enter
        Oanadrom.SelectionStart = 0
        Oanadrom.SelectionLength = Oanadrom.MaxLength
    End Sub

End Class
