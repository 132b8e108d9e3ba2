' Runs a batch calculation of payroll movements for a range of companies, filtered by a year, a
' month and a kind of earnings picked in Apod. The user fills in two company codes and a
' ten-character mask, then presses F10 or the first toolbar button to start YpolData. For each
' matching company, YpolData walks its employees and either recalculates existing Kins movements
' for that period or creates new ones, writing them through the Update routines. The field Leave
' handlers normalise input and enable or disable dependent controls, and Apod_Leave must run
' before YpolData so those states match the chosen kind. The shared Running flag keeps lookups and
' closing away from the form while a run is active.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Public Class YpolMis
    ''' <summary>
    ''' Shared recordset used for company-name lookups in Ccode_Leave and for the employee list in
    ''' YpolData. It must be closed after each use because OpenQuery reopens it, and it is set to
    ''' Nothing when the form closes.
    ''' </summary>
    Dim RstRslt As New ADODB.Recordset
    ''' <summary>
    ''' Last key code seen by KeyDown. It is zero before any key and after keys the form handles
    ''' itself (Enter, arrows, F10), and YpolMis_Activated reacts to F3 and to zero.
    ''' </summary>
    Dim KeyPr As Short
    ''' <summary>
    ''' Filled by CountCtrls on Load and passed to the Lbmodule navigation calls.
    ''' </summary>
    Dim FldCnt As Short
    ''' <summary>
    ''' False while the Apod list is dropped down, so Up and Down move inside the list instead of
    ''' between fields.
    ''' </summary>
    Dim KeysEnable As Boolean
    ''' <summary>
    ''' True while YpolData is processing; it makes Ccode_Leave skip lookups and FormClosing cancel.
    ''' </summary>
    Dim Running As Boolean
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        MdiParent = Main                            'Kanei to proswpiko mas menu paidi tou Main
        Main.Show()                                 'To emfanizei sthn kentrikh mas orthi.
    End Sub
    ''' <summary>
    ''' Builds a Command on MisCon in which every value becomes an adVarWChar input parameter of
    ''' size 255, bound to the ? placeholders in order. The keyset cursor makes RecordCount return
    ''' the real row count, which callers test before looping. Rst must be closed on entry, and the
    ''' caller closes it afterwards.
    ''' </summary>
    Private Sub OpenQuery(ByVal Rst As ADODB.Recordset, ByVal Sql As String, ByVal Values As Object())
        Dim Cmd As New ADODB.Command
        Dim Value As Object

        Cmd.ActiveConnection = MisCon
        Cmd.CommandText = Sql
        For Each Value In Values
            Cmd.Parameters.Append(Cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, Value))
        Next
        Rst.Open(Cmd, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
    End Sub
    Private Sub Apod_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Apod.DropDown
        KeysEnable = False
    End Sub
    ''' <summary>
    ''' Derives control states from the chosen kind: only index 8 enables the retroactive year and
    ''' month, index 9 disables new entries, index 4 forces month 12, and ApoxErg is usable only for
    ''' indexes 1 to 3.
    ''' </summary>
    Private Sub Apod_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Apod.Leave
        KeysEnable = True

        Aetos.Enabled = (Apod.SelectedIndex = 8)
        Amon.Enabled = (Apod.SelectedIndex = 8)
        If Not Aetos.Enabled Then       'An to eidos exartwmenwn einai diafori tou Anadromika tote midenizetai to etos kai o mhnas anadromikwn
            Aetos.Text = "" : Amon.Text = ""
        Else                            'Alliws an to yparxei hdh keimeno mh to peiraxeis
            ' In this single-line If, both assignments belong to Then, so month 1 is set only when
            ' the year box was empty; for example, an empty box becomes the Sdate year with month
            ' 1.
            If Aetos.Text = "" Then Aetos.Text = Year(Sdate) : Amon.Text = "1"
        End If

        NewEgg.Enabled = (Apod.SelectedIndex <> 9)                                  'An dialextei All(9) tote den epitrepetai neas eisagogh
        If Not NewEgg.Enabled Then
            NewEgg.CheckState = System.Windows.Forms.CheckState.Unchecked
        Else
            NewEgg.CheckState = System.Windows.Forms.CheckState.Checked                                                   'Alliws me pleres eisagogh
        End If

        If Apod.SelectedIndex = 4 Then Mon.Text = "12"                              'An einai anapoz.adeias o mhnas einai 12os
        ' ApoxErg is cleared when disabled, so YpolData's ApoxErg tests are false for every other
        ' kind.
        If Apod.SelectedIndex >= 1 And Apod.SelectedIndex <= 3 Then
            ApoxErg.Enabled = True
        Else
            ApoxErg.Enabled = False
            ApoxErg.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
    End Sub
    ''' <summary>
    ''' Only the mask box selects its whole text on entry.
    ''' </summary>
    Private Sub Ccode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Enter
        Dim Index As Short = Ccode.GetIndex(eventSender)

        If Index = 2 Then
            Ccode(2).SelectionStart = 0
            Ccode(2).SelectionLength = Ccode(2).MaxLength
        End If
    End Sub
    ''' <summary>
    ''' For boxes 0 and 1, looks up the company name into the matching Cepon label, and an unknown
    ''' code clears both the code and the name. For the mask box, it pads the text with '*' up to
    ''' ten characters; for example "AB" becomes "AB********".
    ''' </summary>
    Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
        If IsNothing(RstRslt) Then Exit Sub
        Dim Index As Short = Ccode.GetIndex(eventSender)

        Select Case Index
            Case 0, 1
                If Trim(Ccode(Index).Text) = "" Then Cepon(Index).Text = "" : Exit Sub
                ' Skipped during a run because RstRslt then holds YpolData's open employee list,
                ' and DoEvents in that loop lets Leave events fire.
                If IsNothing(RstRslt) Or Running Then Exit Sub
                OpenQuery(RstRslt, "Select Cepon From Company Where Ccode=?", New Object() {Trim(Ccode(Index).Text)})
                ' The Else branch clears both the code and the name when the query finds no
                ' company.
                If RstRslt.RecordCount > 0 Then Cepon(Index).Text = RstRslt.Fields(0).Value Else Ccode(Index).Text = "" : Cepon(Index).Text = ""
                RstRslt.Close()

            Case 2
                Ccode(2).Text = Trim(Ccode(2).Text)
                Ccode(2).Text = Ccode(2).Text & New String("*", 10 - Len(Ccode(2).Text))
        End Select
    End Sub
    ''' <summary>
    ''' Closing is refused while a run is active; otherwise CompSel is set and RstRslt is dropped,
    ''' which the IsNothing guard in Ccode_Leave relies on.
    ''' </summary>
    Private Sub YpolMis_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Running Then eventArgs.Cancel = True : Exit Sub
        CompSel = True
        RstRslt = Nothing
    End Sub
    Private Sub Exodos()
        Me.Close()
    End Sub
    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        ' The box index is the fifth character of the button name, so "Find1" gives 1; F3 is then
        ' simulated so the search form opens for that box.
        Dim Index As Short = Mid(eventSender.name, 5, 1)

        Ccode(Index).Focus()
        YpolMis_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(Keys.F3))
    End Sub
    ''' <summary>
    ''' Also fires when the user comes back from the company search form.
    ''' </summary>
    Private Sub YpolMis_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub

        ' On return from the search form, the code in Gcode(0) is copied into
        ' the box and focus moves to the next field.
        If KeyPr = System.Windows.Forms.Keys.F3 AndAlso Strings.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
            If Trim(Gcode(0)) <> "" Then Ccode(Ccode.GetIndex(Me.ActiveControl)).Text = Trim(Gcode(0)) : Ccode_Leave(Ccode(Ccode.GetIndex(Me.ActiveControl)), New System.EventArgs())

            ' Focus moves from box 0 to box 1, and from box 1 on to the mask box.
            If Ccode.GetIndex(Me.ActiveControl) = 0 Then Ccode(1).Focus() Else Ccode(2).Focus()
        End If
        ' A zero KeyPr sends focus to the first code box. This happens on first activation and
        ' also after Enter, an arrow key or F10 was the last key.
        If KeyPr = 0 Then Ccode(0).Focus()
    End Sub
    ''' <summary>
    ''' Attached to every control on Load. It activates this MDI child only when the clicked
    ''' control's name does not start with "Find" and the control is not a Button.
    ''' </summary>
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Strings.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then _
                Me.Activate()               'Gia na yparxei sigxroisthsh otan erxontai eidopoihseis aso8en 
    End Sub                                    'me to leksiko allazei tote to index se MDI active
    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Activate()
    End Sub
    Private Sub YpolMis_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim wHandle As System.Windows.Forms.Control
        Dim wControl As System.Windows.Forms.Control
        Dim Col As New List(Of Control)

        ' GetNextControl walks the tab order; the first control is added before the loop, and the
        ' loop stops when Nothing comes back.
        wHandle = Me.GetNextControl(Me, True) : Col.Add(wHandle)
        Do While Not wHandle Is Nothing
            wHandle = Me.GetNextControl(wHandle, True)
            If Not wHandle Is Nothing Then Col.Add(wHandle)
        Loop

        For Each wControl In Col
            AddHandler wControl.Click, AddressOf ForAll_Click
        Next

        ' Places the form 150 by 160 twips from the top-left of the parent, converted to pixels.
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(160)
        KeyPr = 0 : CompSel = False

        KeysEnable = True
        FixColors(Me)
        CountCtrls(Me, FldCnt)

        Apod.SelectedIndex = 0
        Locked.CheckState = System.Windows.Forms.CheckState.Unchecked                       'True
        NewEgg.CheckState = System.Windows.Forms.CheckState.Checked                       'enabled
        ' An all-star mask means no Like filter in YpolData.
        Ccode(2).Text = New String("*", Ccode(2).MaxLength)

        Etos.Text = Year(Sdate)
        Mon.Text = Month(Sdate)
        Progbar.Minimum = 0 : Progbar.Value = 0
        ' Zero in comma-decimal form, the same form FixNumTxt and YpolData's comma handling
        ' expect.
        Prokat.Text = "0,00"

        'Anoigei tis 2 kartes me th prwth eteria an uparxei

        If Not Scomp = "" Then
            Ccode(0).Text = Scomp : Ccode_Leave(Ccode(0), New System.EventArgs())
            Ccode(1).Text = Scomp : Ccode_Leave(Ccode(1), New System.EventArgs())
        End If
    End Sub
    Private Sub YpolMis_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Modifier bits sit above the low 16 bits of KeyData, so Shift is zero only when no Shift,
        ' Ctrl or Alt is held; keys with modifiers are ignored.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Enter
                    ' Enter always moves to the next field and re-enables arrow navigation, since
                    ' it also closes an open dropdown.
                    eventArgs.Handled = True : Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True) : KeyCode = 0
                    KeysEnable = True

                Case System.Windows.Forms.Keys.Up
                    If KeysEnable Then eventArgs.Handled = True : Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True) : KeyCode = 0

                Case System.Windows.Forms.Keys.Down
                    If KeysEnable Then eventArgs.Handled = True : Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True) : KeyCode = 0

                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True : Exodos()

                Case System.Windows.Forms.Keys.F3
                    eventArgs.Handled = True
                    ' The search form opens only from code boxes 0 and 1, never from the mask box.
                    If Strings.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
                        If Not Ccode.GetIndex(Me.ActiveControl) > 1 Then
                            LbCompSrch.MdiParent = Main : LbCompSrch.Show()
                        End If
                    End If

                Case System.Windows.Forms.Keys.F10
                    ' KeyCode is zeroed after the run, so KeyPr ends up zero.
                    eventArgs.Handled = True : YpolData() : KeyCode = 0

            End Select
        End If
        KeyPr = KeyCode
    End Sub
    Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
        Mon.SelectionStart = 0
        Mon.SelectionLength = Mon.MaxLength
    End Sub
    ''' <summary>
    ''' Kind 4 always forces month 12. Otherwise a value of 0 or above 12 falls back to the Sdate
    ''' month, so "13" becomes the current month.
    ''' </summary>
    Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
        If Apod.SelectedIndex = 4 Then Mon.Text = "12"

        FixNumTxt(Mon, 0, False)
        If Val(Mon.Text) = 0 Or Val(Mon.Text) > 12 Then Mon.Text = Month(Sdate)
    End Sub
    Private Sub Amon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Amon.Enter
        Amon.SelectionStart = 0
        Amon.SelectionLength = Amon.MaxLength
    End Sub
    ''' <summary>
    ''' Same month check for the retroactive start month.
    ''' </summary>
    Private Sub Amon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Amon.Leave
        FixNumTxt(Amon, 0, False)
        If Val(Amon.Text) = 0 Or Val(Amon.Text) > 12 Then Amon.Text = Month(Sdate)
    End Sub
    Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
        Etos.SelectionStart = 0
        Etos.SelectionLength = Etos.MaxLength
    End Sub
    ''' <summary>
    ''' A year shorter than four characters, such as "24", is replaced by the Sdate year.
    ''' </summary>
    Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
        FixNumTxt(Etos, 0, False)
        If Len(Trim(Etos.Text)) < 4 Then Etos.Text = Year(Sdate)
    End Sub
    Private Sub Aetos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Aetos.Enter
        Aetos.SelectionStart = 0
        Aetos.SelectionLength = Aetos.MaxLength
    End Sub
    ''' <summary>
    ''' Same year rule for the retroactive start year.
    ''' </summary>
    Private Sub Aetos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Aetos.Leave
        FixNumTxt(Aetos, 0, False)
        If Len(Trim(Aetos.Text)) < 4 Then Aetos.Text = Year(Sdate)
    End Sub
    ''' <summary>
    ''' Prokat is editable only for new entries; when disabled it resets to zero, so YpolData adds
    ''' no Kprokat amount.
    ''' </summary>
    Private Sub NewEgg_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NewEgg.CheckStateChanged
        Prokat.Enabled = (NewEgg.CheckState = System.Windows.Forms.CheckState.Checked)

        If Not Prokat.Enabled Then Prokat.Text = "0,00"
    End Sub
    ''' <summary>
    ''' The case is picked by the clicked item's position in its owning strip.
    ''' </summary>
    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click
        Dim Button As System.Windows.Forms.ToolStripItem = eventSender

        Select Case Button.Owner.Items.IndexOf(Button)
            Case 0
                ' Apod_Leave is rerun so the dependent controls match the current kind even if the
                ' list never lost focus; PopSelected becomes 1.
                Call Apod_Leave(Apod, New System.EventArgs()) : PopSelected = Button.Owner.Items.IndexOf(Button) + 1
                Call YpolData()

            Case 1 : Exodos()
        End Select

    End Sub
    ''' <summary>
    ''' Outer loop over companies in the code range, inner loop over their employees. For each
    ''' employee it reads the Kins rows for the chosen year, month and kind. Existing rows are
    ''' recalculated and rewritten; when none exist and new entries are on, the entitlement and date
    ''' checks decide whether a new movement is built, calculated and inserted.
    ''' </summary>
    Private Sub YpolData()
        Dim Dose As String, EndDay As String
        Dim ArrErgas(2) As String, DateCheck As Boolean, Hdate As String, OldDate As String
        Dim m1Kinrec As Kinrec
        Dim RstRslt2 As New ADODB.Recordset
        Dim RstDates As New ADODB.Recordset
        Dim m1Idx As Integer, m2Idx As Integer
        Dim Lockrec As Boolean
        Dim h1 As Long, h2 As Long
        Dim Params As New List(Of Object)

        If Demo() = False Then Exit Sub

        m1Kinrec.Initialize()

        ' The warning text says leave-compensation movements must be entered in month 12.
        If Apod.SelectedIndex = 4 And Val(Mon.Text) <> 12 Then
            MsgBox("Ο μήνας καταχώρησης κινήσεων αποζημίωσης αδείας ΠΡΕΠΕΙ να είναι 12.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ") : Exit Sub
        End If

        Call Lbprog.LoadParam(Val(Etos.Text))
        ' Refused when the period is at or before the global lock and both lock values are
        ' nonzero. With a lock of 2023/6, 2023/6 and any month of 2022 are refused and 2023/7 is
        ' allowed.
        If (Val(Etos.Text) < GlParam.LockEtos Or (Val(Etos.Text) = GlParam.LockEtos And Val(Mon.Text) <= GlParam.LockMon)) _
            And GlParam.LockEtos <> 0 And GlParam.LockMon <> 0 Then ErrMess(33, "", "", 0) : Exit Sub
        ' From here on, any runtime error jumps to ErrHnd.
        On Error GoTo ErrHnd
        Lockrec = False

        If NewEgg.CheckState = System.Windows.Forms.CheckState.Checked Then                               'An einai kath. nwn eggrafwn
            ' Kinds 4, 5 and 7, and kinds 1 to 3 with ApoxErg, warn that only entitled employees
            ' get movements. Every other kind warns that all employees in the selection get them.
            If Apod.SelectedIndex = 4 Or Apod.SelectedIndex = 5 Or Apod.SelectedIndex = 7 Or ((Apod.SelectedIndex = 1 Or Apod.SelectedIndex = 2 Or Apod.SelectedIndex = 3) And ApoxErg.CheckState = System.Windows.Forms.CheckState.Checked) Then
                If MsgBox("Το πρόγραμμα θα καταχωρήσει κινήσεις μισθοδοσίας σε όσους εργαζόμενους προκείπτει το δικαίωμα αυτό." & vbCrLf & _
                          "Επιβεβαίωση", MsgBoxStyle.Information + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then Exit Sub
            Else
                If MsgBox("Το πρόγραμμα θα καταχωρήσει κινήσεις μισθοδοσίας για ΟΛΟΥΣ τους εργαζόμενους των εταιρείων, μήνα και είδους αποδοχών,που εχετε επιλέξει." & vbCrLf & _
                          "Επιβεβαίωση", MsgBoxStyle.Information + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then Exit Sub
            End If
            ' Lockrec is asked only for kind 3 without ApoxErg and for kind 6, and it is later
            ' passed to CalcDays for new movements.
            If Apod.SelectedIndex = 3 And ApoxErg.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                Lockrec = MsgBox("Πλήρες επίδομα άδειας", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Επιβεβαίωση") = MsgBoxResult.Yes
            End If
            If Apod.SelectedIndex = 6 Then
                Lockrec = MsgBox("Πλήρης άδεια", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Επιβεβαίωση") = MsgBoxResult.Yes
            End If
        End If

        ArrErgas(0) = Ccode(0).Text : ArrErgas(1) = Ccode(1).Text : ArrErgas(2) = Ccode(2).Text
        ' The three code strings go through FixOria with length 10 before they become query
        ' bounds.
        Call FixOria(ArrErgas(0), ArrErgas(1), ArrErgas(2), 10)
        Dose = "Select Ccode,Cepon,ClockEtos,ClockMon,Cactive From Company Where Ccode>=? And Ccode<=?"
        Params.Add(ArrErgas(0)) : Params.Add(ArrErgas(1))
        ' The Like clause and its parameter are added only when the mask is not all stars, which
        ' keeps the parameters in placeholder order.
        If Ccode(2).Text <> New String("*", 10) Then Dose = Dose & " And Ccode Like ?" : Params.Add(ArrErgas(2))
        Dose = Dose + " Order By Cepon"
        ' Set before any query so that handlers run by DoEvents back off; it is cleared both on
        ' normal exit and in ErrHnd.
        Running = True

        OpenQuery(RstRslt2, Dose, Params.ToArray())  'Anoigei mia eteria
        If RstRslt2.RecordCount > 0 Then
            RstRslt2.MoveFirst()
            Do
                Call LoadDtComp(RstRslt2.Fields(0).Value, Val(Etos.Text))

                ' The period must be strictly after the company's own lock, fields 2 and 3. With
                ' 2024/3 stored, 2024/4 is processed and 2024/3 shows the message below.
                If Val(Etos.Text) > RstRslt2.Fields(2).Value Or _
                        (Val(Etos.Text) = RstRslt2.Fields(2).Value And Val(Mon.Text) > RstRslt2.Fields(3).Value) Then
                    ' Only employees with Eoikodom equal to 0 are read.
                    Dose = "Select * From Ergaz Where Eoikodom=0 And Ccode=? Order By Ccode,Ecode"
                    OpenQuery(RstRslt, Dose, New Object() {RstRslt2.Fields(0).Value})
                    If RstRslt.RecordCount > 0 Then
                        RstRslt.MoveFirst()
                        ' The progress bar counts this company's employees and resets after the
                        ' company.
                        Progbar.Maximum = RstRslt.RecordCount
                        Do
                            ' Year and month are concatenated as numbers via Val, while the codes
                            ' go as parameters; kind 9 leaves out the Kapod filter, so all kinds
                            ' of that month are read.
                            OpenQuery(RstDates, "Select Ccode,Ecode,Ketos,Kmonth,Kapod,Koikodom From Kins Where OthPrg=0 And Ccode=? And Ecode=? And Ketos=" & Val(Etos.Text) & " And Kmonth=" & Val(Mon.Text) & IIf(Apod.SelectedIndex <> 9, " And Kapod=" & Apod.SelectedIndex, ""), New Object() {RstRslt.Fields(0).Value, RstRslt.Fields(1).Value})

                            ' Rows already exist, so they are recalculated; otherwise the Else
                            ' branch may create one.
                            If RstDates.RecordCount > 0 Then
                                Do
                                    If RstDates.Fields(5).Value = 0 Then                        'prepei oikod=0!!!
                                        m1Kinrec.Ccode = RstDates.Fields(0).Value : m1Kinrec.Ecode = RstDates.Fields(1).Value
                                        m1Kinrec.Ketos = RstDates.Fields(2).Value : m1Kinrec.Kmonth = RstDates.Fields(3).Value : m1Kinrec.Kapod = RstDates.Fields(4).Value
                                        Call LoadKinErg(m1Kinrec, RstRslt, False, False, True, True, False)
                                        Call LoadKinKin(m1Kinrec, False, True, False, True, False, False, False, True)

                                        ' Loads Kepid from field 95 only when the period lies
                                        ' within Kprog(0) to Kprog(1), by month and inclusive.
                                        ' With a window of 2024/3 to 2024/8, period 2024/5
                                        ' qualifies.
                                        If (m1Kinrec.Ketos > Year(m1Kinrec.Kprog(0)) Or (m1Kinrec.Ketos = Year(m1Kinrec.Kprog(0)) And m1Kinrec.Kmonth >= Month(m1Kinrec.Kprog(0)))) And (m1Kinrec.Ketos < Year(m1Kinrec.Kprog(1)) Or (m1Kinrec.Ketos = Year(m1Kinrec.Kprog(1)) And m1Kinrec.Kmonth <= Month(m1Kinrec.Kprog(1)))) Then
                                            m1Kinrec.Kepid = RstRslt.Fields(95).Value
                                            Call LoadKinEpid(m1Kinrec)
                                        End If
                                        ' A row is rewritten only when it is unlocked or Locked is
                                        ' ticked, and when Kflag is zero or Orist is ticked; both
                                        ' lock fields are cleared before saving.
                                        If (m1Kinrec.Klockrec = 0 Or Locked.CheckState = System.Windows.Forms.CheckState.Checked) And (m1Kinrec.Kflag = 0 Or Orist.CheckState = System.Windows.Forms.CheckState.Checked) Then    'An EINAI KLEIDALLA               
                                            m1Kinrec.Klockrec = 0 : m1Kinrec.KlockApd = 0
                                            ' Kind 8 goes through CalcAPI only. Other kinds call
                                            ' CalcAPI only when Kprim or Kisol is nonzero, then
                                            ' CalcMis.
                                            If m1Kinrec.Kapod <> 8 Then                                                                             'DEN ISXUEI ANADROMIKO
                                                If m1Kinrec.Kprim <> 0 Or m1Kinrec.Kisol <> 0 Then CalcAPI(m1Kinrec, False, False, False)
                                                CalcMis(m1Kinrec, 1, (Apod.SelectedIndex = 8), True, False)
                                            Else
                                                CalcAPI(m1Kinrec, False, False, False)
                                            End If

                                            Call UpdateKins(m1Kinrec)
                                            Call UpdateKinsIst(m1Kinrec)
                                            Call UpdateKinsApd(m1Kinrec)
                                            ' The UpdateKinsAna variant follows the same flags: 1
                                            ' for kind 8, 2 for Kprim and 3 for Kisol.
                                            If m1Kinrec.Kapod = 8 Then Call UpdateKinsAna(m1Kinrec, 1)
                                            If m1Kinrec.Kprim <> 0 Then Call UpdateKinsAna(m1Kinrec, 2)
                                            If m1Kinrec.Kisol <> 0 Then Call UpdateKinsAna(m1Kinrec, 3)
                                        End If
                                    End If

                                    RstDates.MoveNext()
                                Loop Until RstDates.EOF
                            Else                                           'Tote Delhse me th xronikh stigmh pou den uparxei kinhsh
                                ' New movements are created only for companies whose Cactive field
                                ' equals 1.
                                If RstRslt2.Fields(4).Value = 1 Then
                                    ' Field 64 is read as a character string. Kind 0 tests the
                                    ' character at the month's position, kinds 1, 2 and 3 test
                                    ' positions 13, 14 and 15, kinds 4, 6 and 7 test position 16,
                                    ' and kinds 5 and 8 skip the test. Kind 0 is also excluded
                                    ' when field 103 equals 3.
                                    If ((Mid(RstRslt.Fields(64).Value, Val(Mon.Text), 1) = "1" And Apod.SelectedIndex = 0) Or (Mid(RstRslt.Fields(64).Value, 13, 1) = "1" And Apod.SelectedIndex = 1) Or (Mid(RstRslt.Fields(64).Value, 14, 1) = "1" And Apod.SelectedIndex = 2) Or (Mid(RstRslt.Fields(64).Value, 15, 1) = "1" And Apod.SelectedIndex = 3) Or (Mid(RstRslt.Fields(64).Value, 16, 1) = "1" And (Apod.SelectedIndex = 4 Or Apod.SelectedIndex = 6 Or Apod.SelectedIndex = 7)) Or Apod.SelectedIndex = 5 Or Apod.SelectedIndex = 8) And _
                                            (RstRslt.Fields(103).Value <> 3 Or Apod.SelectedIndex <> 0) And NewEgg.CheckState = System.Windows.Forms.CheckState.Checked Then
                                        Call LoadOneDates(RstRslt.Fields(0).Value, RstRslt.Fields(1).Value, Val(Etos.Text), Val(Mon.Text), Hdate, OldDate, EndDay)
                                        ' Hdate and OldDate are read as year in the first four
                                        ' characters and month in the next two. DateCheck needs a
                                        ' non-empty Hdate at or before the period, so Hdate
                                        ' "202403" passes for 2024/5.
                                        DateCheck = ((Val(Strings.Left(Hdate, 4)) < Val(Etos.Text) Or (Val(Strings.Left(Hdate, 4)) = Val(Etos.Text) And Val(Mid(Hdate, 5, 2)) <= Val(Mon.Text))) And Hdate <> "")

                                        If DateCheck And (Apod.SelectedIndex <> 8) Then           'An einai anadromika 8a ginei sto telos 
                                            If Not (Apod.SelectedIndex = 5 Or Apod.SelectedIndex = 7) And (Not (Apod.SelectedIndex = 1 Or Apod.SelectedIndex = 2 Or Apod.SelectedIndex = 3) Or ApoxErg.CheckState = System.Windows.Forms.CheckState.Unchecked) Then         'Ms,Eorths k.r 
                                                ' OldDate must be empty or at or after the period.
                                                ' Exceptions: kind 1 passes with any OldDate in the
                                                ' same year, and kind 2 does when OldDate's month is
                                                ' 5 or later. For example, OldDate "202402" with
                                                ' period 2024/5 fails for kind 0 and passes for kind
                                                ' 1.
                                                DateCheck = (OldDate = "" Or (OldDate <> "" And (Val(Strings.Left(OldDate, 4)) > Val(Etos.Text) Or (Val(Strings.Left(OldDate, 4)) = Val(Etos.Text) And Val(Mid(OldDate, 5, 2)) >= Val(Mon.Text))))) Or _
                                                                                 (OldDate <> "" And Val(Strings.Left(OldDate, 4)) = Val(Etos.Text) And (Apod.SelectedIndex = 1 Or (Val(Mid(OldDate, 5, 2)) >= 5 And Apod.SelectedIndex = 2)))
                                            Else                                                                                       'Rest me th meta
                                                ' For kinds 5 and 7, and kinds 1 to 3 with ApoxErg,
                                                ' OldDate must fall exactly in the chosen year and
                                                ' month.
                                                DateCheck = (OldDate <> "" And Val(Strings.Left(OldDate, 4)) = Val(Etos.Text) And Val(Mid(OldDate, 5, 2)) = Val(Mon.Text))
                                            End If
                                        End If

                                        ' Kinds 0 and 6 also need CheckErgEnerg to pass.
                                        If (Apod.SelectedIndex = 0 Or Apod.SelectedIndex = 6) And DateCheck Then DateCheck = CheckErgEnerg(RstRslt.Fields(0).Value, RstRslt.Fields(1).Value, Val(Etos.Text), Val(Mon.Text))
                                        If DateCheck Then                                       'Anagnwsh kathe eggrafhs ergazomenou
                                            m1Kinrec.Ketos = Val(Etos.Text) : m1Kinrec.Kmonth = Val(Mon.Text)
                                            m1Kinrec.Kapod = Apod.SelectedIndex
                                            Call LoadKinErg(m1Kinrec, RstRslt, True, False, True, True, False)
                                            ' The comma is swapped for a dot only for the zero
                                            ' test; the stored amount is CDbl times 100, so
                                            ' "12,50" becomes 1250 under a comma-decimal culture.
                                            If Val(Replace(Prokat.Text, ",", ".")) <> 0 Then m1Kinrec.Kprokat(0) = CDbl(Prokat.Text) * 100

                                            'Prosumwsh meros κινησης αν ειναι απο 2020 previous Hmeres   
                                            Dim NewKin As Lbprog.Kinrec : h1 = 0 : h2 = 0
                                            ' For 2021 and kinds 3, 4, 6 and 7 with Cadia20 set,
                                            ' days for December of the previous year are computed
                                            ' on a copy using that year's company data.
                                            ' Current-year data is then reloaded; h1 keeps the
                                            ' days, and h2 keeps the hours only when IypalOrom is
                                            ' 2.
                                            If m1Kinrec.Ketos = 2021 And (m1Kinrec.Kapod = 3 Or m1Kinrec.Kapod = 4 Or m1Kinrec.Kapod = 6 Or m1Kinrec.Kapod = 7) And GlComp.Cadia20 = 1 Then
                                                Call LoadDtComp(RstRslt2.Fields(0).Value, CInt(Val(Etos.Text) - 1))
                                                NewKin = m1Kinrec
                                                NewKin.Ketos = NewKin.Ketos - 1 : NewKin.Kmonth = 12
                                                Call CalcDays(NewKin, m1Idx, m2Idx, False, False, True, True, True, True, True, False)
                                                h1 = NewKin.Khmeres : If NewKin.IypalOrom = 2 Then h2 = NewKin.Khour
                                                Call LoadDtComp(RstRslt2.Fields(0).Value, Val(Etos.Text))
                                            End If

                                            If m1Kinrec.Kapod <> 0 And m1Kinrec.Kapod <> 8 Then
                                                ' Kinds 0 and 8 skip CalcDays.
                                                Call CalcDays(m1Kinrec, m1Idx, m2Idx, False, Lockrec, True, (m1Kinrec.Kapod <> 3), False, True, Not (m1Kinrec.Ketos = 2021) Or (GlComp.Cadia20 = 0), False)
                                                ' Hours are scaled by the added days: Khour 80,
                                                ' Khmeres 10 and h1 5 give 80 × 15 / 10 = 120. With
                                                ' zero days, hours become h2.
                                                If m1Kinrec.Khmeres <> 0 Then m1Kinrec.Khour = CInt(m1Kinrec.Khour * ((m1Kinrec.Khmeres + h1) / m1Kinrec.Khmeres)) Else m1Kinrec.Khour = h2
                                                m1Kinrec.Khmeres = m1Kinrec.Khmeres + h1

                                                If m1Kinrec.Kapod <> 3 Then
                                                    ' For kinds other than 3, days are capped at 25000
                                                    ' when IypalOrom is 1 and at 27000 otherwise.
                                                    If m1Kinrec.Khmeres > 25000 And m1Kinrec.IypalOrom = 1 Then m1Kinrec.Khmeres = 25000
                                                    If m1Kinrec.Khmeres > 27000 And m1Kinrec.IypalOrom <> 1 Then m1Kinrec.Khmeres = 27000
                                                End If
                                            End If

                                            If m1Kinrec.Kapod <> 8 Then
                                                CalcHmAsf(m1Kinrec)
                                                CalcMis(m1Kinrec, 1, False, True, False)                                  'Υπολογισμος Μισθοδοσιας                               
                                            Else
                                                ' The retroactive range runs from Aetos/Amon to the
                                                ' chosen year and the month before Mon, so 2024/1
                                                ' with Mon 6 covers 2024/1 to 2024/5.
                                                m1Kinrec.KanEt(0) = Val(Aetos.Text) : m1Kinrec.KanEt(1) = Val(Etos.Text)  'Υπολογισμος αναδρομικων
                                                m1Kinrec.KanMon(0) = Val(Amon.Text) : m1Kinrec.KanMon(1) = Val(Mon.Text) - 1 'Υπολογισμος αναδρομικων
                                                CalcAPI(m1Kinrec, False, False, False)
                                            End If

                                            Call CalcKinSums(m1Kinrec)
                                            ' A movement is inserted only when it has days or a
                                            ' nonzero Sapod or Skrat.
                                            If m1Kinrec.Khmeres <> 0 Or m1Kinrec.Sapod <> 0 Or m1Kinrec.Skrat <> 0 Then
                                                Call InsertBasics(m1Kinrec)
                                                Call UpdateKins(m1Kinrec)
                                                Call UpdateKinsIst(m1Kinrec)
                                                Call UpdateKinsApd(m1Kinrec)
                                                If m1Kinrec.Kapod = 8 Then Call UpdateKinsAna(m1Kinrec, 1)
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                            ' Closed for each employee because the next employee reopens it.
                            RstDates.Close()

                            Progbar.Value = Progbar.Value + 1
                            RstRslt.MoveNext()
                            ' Every 25 employees the UI gets to repaint, which is why Running
                            ' guards the handlers that touch RstRslt.
                            If Progbar.Value Mod 25 = 0 Then System.Windows.Forms.Application.DoEvents()
                        Loop Until RstRslt.EOF
                    End If
                    RstRslt.Close() : Progbar.Value = 0
                Else
                    ' The message names the company skipped by its own lock.
                    MsgBox("Δεν επιτρέπονται μεταβολές στο επιλεγμένο διάστημα." & vbCrLf & "Εταιρεία: " & RstRslt2.Fields(0).Value & " " & RstRslt2.Fields(1).Value, MsgBoxStyle.Exclamation, "ΠΡΟΣΟΧΗ")
                End If
                RstRslt2.MoveNext()
            Loop Until RstRslt2.EOF
        End If
        RstRslt2.Close()
        RstRslt2 = Nothing : RstDates = Nothing
        Running = False
        Exit Sub

ErrHnd:
        ' This one error number goes to message 7; any other shows its number and text.
        If Err.Number = -2147217900 Then
            ErrMess(7, "", "", 0)
        Else
            MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        End If
        ' RstRslt is closed so later lookups and runs can reopen it.
        If RstRslt.State <> ADODB.ObjectStateEnum.adStateClosed Then RstRslt.Close()
        Running = False
        On Error GoTo 0
    End Sub
    Private Sub Prokat_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Prokat.Enter
        Prokat.SelectionStart = 0
        Prokat.SelectionLength = Prokat.MaxLength
    End Sub
    Private Sub Prokat_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Prokat.Leave
        ' Formats the amount with two decimals.
        FixNumTxt(Prokat, 2, True)
    End Sub


    Private Sub ApoxErg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ApoxErg.Click
        ' Warns that movements will be entered only for employees who have left.
        If ApoxErg.CheckState = System.Windows.Forms.CheckState.Checked Then MsgBox("Θα καταχωρηθούν κινήσεις ΜΟΝΟ για του αποχωρήσαντες εργαζόμενους", MsgBoxStyle.Exclamation, "ΠΡΟΣΟΧΗ")
    End Sub
End Class
