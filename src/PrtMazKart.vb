' Lets the user pick a company and then either print a check list of its employees or write their
' data as an XML file. Which XML is written depends on the shared CheckSel: 0 writes one status
' line per employee (WrtErgasKat), and 1 writes day by day entries over a date range from a fixed
' weekly schedule (WrtCtXronoErgas), from monthly records (WrtMetXronoErgas) or from leave records
' (WrtMetAdeia). Every query keeps the company's employees whose ErgDates row has a blank Dapol or
' one not earlier than the month of Sdate, ordered by Eepon. The shared ScrStr acts as a per-row
' selection mask for the writers, and an empty mask means every row. RstRslt is reused by every
' query and is closed at the end of each method, so one must finish before the next starts.
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Public Class PrtMazKart


    ''' <summary>
    ''' The one recordset reused by Epilbut_Click, PrtCheck and the four writer methods; each opens
    ''' it and closes it before returning, so a second Open while it is still open would fail.
    ''' </summary>
    Private RstRslt As ADODB.Recordset = New ADODB.Recordset
    ''' <summary>
    ''' Key code of the last handled key press, or 0, -1 or F4 when set by code;
    ''' PrtMazKart_Activated reads it to decide whether to take a company search pick (F3) or to put
    ''' focus back on Ccode (0).
    ''' </summary>
    Private KeyPr As Short
    ''' <summary>
    ''' Count of input controls filled by CountCtrls in Load; Lbmodule.KeyDown and KeyUp use it to
    ''' move focus by tab index on Enter, Down and Up.
    ''' </summary>
    Private FldCnt As Short
    ''' <summary>
    ''' Query text for the current PrtCheck or writer run, rebuilt at the start of each of them and
    ''' once more per employee in WrtMetAdeia for the leave lookup.
    ''' </summary>
    Private Sql As String

    ''' <summary>
    ''' Resolves the typed company code to its name in Cepon; an unknown code clears both boxes so
    ''' no later step runs with a code that has no Company row.
    ''' </summary>
    Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
        Dim Rs As New ADODB.Recordset

        If Trim(Ccode.Text) = "" Then
            Cepon.Text = ""
            Exit Sub
        End If
        ' Single quotes are doubled so a code such as O'K reaches the query as 'O''K'; the same
        ' escaping is used in every query below that embeds Ccode.Text.
        Rs.Open("Select Cepon From Company Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If Rs.RecordCount > 0 Then
            Cepon.Text = Rs.Fields(0).Value
        Else
            ' No match: the code box is blanked too, so the form never shows a code beside another
            ' company's name.
            Ccode.Text = ""
            Cepon.Text = ""
        End If
        Rs.Close()
        Rs = Nothing
    End Sub

    ''' <summary>
    ''' Fills Lbscroll with the employees the writers would see, one "Eepon Eonoma|" entry per row,
    ''' and shows it centred in the main window.
    ''' </summary>
    Private Sub Epilbut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Epilbut.Click
        Dim xLeft, xTop As Short
        Dim CurSql As String
        ' This ScrStr is local and hides the shared one, so the list built here only goes to
        ' Lbscroll.InitScroll; this method leaves the shared selection mask read by the writers
        ' untouched.
        Dim ScrStr As String

        ScrStr = ""
        ' With CheckSel = 1 the extra Right(Enflags,2)='11' test matches the filter of the three
        ' date-range writers; with 0 the list uses the same filters as WrtErgasKat.
        CurSql = "Select Eepon,Eonoma From Ergaz Inner Join ErgRest On ErgRest.Ccode=Ergaz.Ccode And ErgRest.Ecode=Ergaz.Ecode Where " & IIf(CheckSel = 1, "Right(Enflags,2)='11' And ", "") & " Eoikodom=0 And EypalOrom<=2 And Ergaz.Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "' And " & "Exists (Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And (Rtrim(Dapol)='' Or Left(Dapol,6)>='" & Format(Sdate, "yyyyMM") & "')) " & "Order By Eepon"
        RstRslt.Open(CurSql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If RstRslt.RecordCount > 0 Then
            RstRslt.MoveFirst()
            Do Until RstRslt.EOF
                ' Each employee becomes surname and first name joined by a space and ended by "|",
                ' for example "PAPAS NIKOS|".
                ScrStr = ScrStr & Trim(RstRslt.Fields(0).Value) & " " & Trim(RstRslt.Fields(1).Value) & "|"
                RstRslt.MoveNext()
            Loop
        End If
        RstRslt.Close()
        ' With no rows nothing is shown, so the scroll form only opens when there is something to
        ' choose.
        If ScrStr <> "" Then
            Lbscroll.MdiParent = Main
            Lbscroll.Show()
            ' Centres the form: with a client width of 1000 and a form width of 400, xLeft = (1000
            ' - 400) / 2 = 300.
            xLeft = (MainClWid - Lbscroll.Width) / 2
            xTop = (MainClHei - Lbscroll.Height) / 2
            Lbscroll.InitScroll(xLeft, xTop, "Επιλογή Εργαζομένων", ScrStr, True)
        End If
        ' F4 matches neither the F3 nor the 0 test in PrtMazKart_Activated, so returning from the
        ' scroll form neither takes a search pick nor moves focus to Ccode.
        KeyPr = System.Windows.Forms.Keys.F4
    End Sub

    ''' <summary>
    ''' Sets CompSel back to True, undoing the False set in Load, and drops the shared recordset.
    ''' </summary>
    Private Sub PrtMazKart_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        CompSel = True
        RstRslt = Nothing
    End Sub
    Private Sub Exodos()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Focuses Ccode first because the F3 branch of PrtMazKart_KeyDown opens the company search
    ''' only when Ccode is the active control.
    ''' </summary>
    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        Ccode.Focus()
        PrtMazKart_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
    End Sub

    ''' <summary>
    ''' Runs whenever the form regains activation, for example after the company search or calendar
    ''' closes, and acts on what KeyPr recorded.
    ''' </summary>
    Private Sub PrtMazKart_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        Dim Lft As String

        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        ' After F3 the company search may have left its pick in Gcode(0); it is copied into Ccode
        ' and resolved through Ccode_Leave, and focus moves on to the first date box.
        If KeyPr = System.Windows.Forms.Keys.F3 Then
            Lft = VB.Left(Me.ActiveControl.Name, 5)
            Select Case Lft
                Case "Ccode"
                    If Trim(Gcode(0)) <> "" Then
                        Ccode.Text = Trim(Gcode(0))
                        Ccode_Leave(Ccode, New System.EventArgs())
                    End If
                    Dats0.Focus()
            End Select
            KeyPr = -1 ' The pick is taken once, not again at a later activation.
        End If
        ' KeyPr is 0 after Load, after PrtCheck and after navigation keys, so in those cases
        ' activation returns the cursor to the company code.
        If KeyPr = 0 Then Ccode.Focus()
    End Sub
    ''' <summary>
    ''' Attached in Load to the Click event of every control; it activates the form unless the
    ''' sender's name starts with "Find" or the sender is a Button.
    ''' </summary>
    Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' VB's And evaluates both sides, so sender.Name is read late-bound for every sender,
        ' including ones that are buttons.
        If VB.Left(CStr(sender.Name), 4) <> "Find" And Not TypeOf sender Is Button Then Me.Activate()
    End Sub

    Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Me.Activate()
    End Sub

    ''' <summary>
    ''' Wires up click handling, positions the form, sets the title and prefills the company, in
    ''' that order.
    ''' </summary>
    Private Sub PrtMazKart_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim li As New List(Of Control)
        Dim c As Control

        ' GetNextControl walks the controls in tab order, starting from the form itself, until it
        ' returns Nothing; the first result is added before the loop starts.
        c = Me.GetNextControl(Me, True)
        li.Add(c)
        While c IsNot Nothing
            c = Me.GetNextControl(c, True)
            If c IsNot Nothing Then li.Add(c)
        End While

        For Each ctrl As Control In li
            AddHandler ctrl.Click, AddressOf ForAll_Click
        Next

        ' 150 and 160 twips are turned into pixels for the current screen, so the offset from the
        ' MDI client's corner scales with DPI.
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(160)
        KeyPr = 0
        ' CompSel stays False while this form is open; FormClosing sets it back to True.
        CompSel = False
        ' Starts with an empty selection mask, so unless something sets ScrStr before a writer
        ' runs, every employee of the company is written.
        ScrStr = ""
        LoadPrtImages(Me, 4, ImgLst, Tools)
        FixColors(Me)
        ' FldCnt must be set before any key press, because PrtMazKart_KeyDown passes it to
        ' Lbmodule for navigation.
        CountCtrls(Me, FldCnt)
        If CheckSel = 0 Then
            Me.Text = Me.Text & " Στοιχείων Μεταβολής Εργασιακής Κατάστασης"
        Else
            Me.Text = Me.Text & " Οργάνωσης Χρόνου Εργασίας"
        End If
        ' A company already chosen elsewhere (Scomp) is copied in and resolved the same way as a
        ' typed one.
        If Scomp <> "" Then
            Ccode.Text = Scomp
            Ccode_Leave(Ccode, New System.EventArgs())
        End If
        ' The date range and the MetAd choice matter only to the CheckSel = 1 writers, so they
        ' stay disabled in the CheckSel = 0 mode.
        Dats0.Enabled = (CheckSel = 1)
        Dats1.Enabled = (CheckSel = 1)
        MetAd.Enabled = (CheckSel = 1)
    End Sub

    ''' <summary>
    ''' Form-level key handling, which receives keys before the focused control. It only acts when
    ''' no modifier key is held, and it records the resulting code in KeyPr.
    ''' </summary>
    Private Sub PrtMazKart_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Modifier flags sit above the low 16 bits of KeyData, so dividing by &H10000 leaves them:
        ' plain Enter gives 0, while Shift+Enter (&H1000D) gives 1 and is ignored.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Shift = 0 Then
            Select Case KeyCode
                ' Enter and Down both move to the next field through Lbmodule.KeyDown; KeyCode is
                ' zeroed so KeyPr records 0.
                Case System.Windows.Forms.Keys.Enter
                    eventArgs.Handled = True
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Up
                    eventArgs.Handled = True
                    Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Down
                    eventArgs.Handled = True
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True
                    Exodos()
                ' KeyCode is left as F3, so KeyPr = F3 and the next activation copies the search
                ' result from Gcode(0).
                Case System.Windows.Forms.Keys.F3
                    eventArgs.Handled = True
                    ' Left of six characters compared with the five-letter "Ccode" matches only a
                    ' control named exactly Ccode.
                    If VB.Left(Me.ActiveControl.Name, 6) = "Ccode" Then
                        LbCompSrch.MdiParent = Main
                        LbCompSrch.Show()
                    End If
                Case System.Windows.Forms.Keys.F6
                    eventArgs.Handled = True
                    If Epilbut.Enabled Then Epilbut_Click(Epilbut, New System.EventArgs())
                Case System.Windows.Forms.Keys.F10
                    eventArgs.Handled = True
                    PrtCheck()
                    KeyCode = 0
            End Select
        End If
        ' Any key, handled or not, replaces KeyPr, so an earlier F3 that led to no search is
        ' forgotten.
        KeyPr = KeyCode
    End Sub

    ''' <summary>
    ''' Both calendar buttons share this handler; after Lbcalendar closes, its choice in Wdate goes
    ''' to the matching date box.
    ''' </summary>
    Private Sub Cal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cal0.Click, Cal1.Click
        Dim Indx As Short

        ' The fourth character of the name gives the index: "Cal0" gives 0 and "Cal1" gives 1.
        Indx = VB.Mid(eventSender.name, 4, 1)
        Lbcalendar.ShowDialog()
        ' For the second box the date is set and the method ends; for the first box it falls
        ' through and focus moves on to the second box.
        If Indx Then Dats1.Text = Wdate : Exit Sub
        Dats0.Text = Wdate
        Dats1.Focus()
    End Sub

    ''' <summary>
    ''' Selects all the text of the entered date box so that typing replaces it; the index is the
    ''' fifth character of "Dats0" or "Dats1".
    ''' </summary>
    Private Sub Dats_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Dats0.Enter, Dats1.Enter
        Dim Indx As Short

        Indx = VB.Mid(eventSender.name, 5, 1)
        If Indx = 0 Then
            Dats0.SelectionStart = 0
            Dats0.SelectionLength = Dats0.MaxLength
        Else
            Dats1.SelectionStart = 0
            Dats1.SelectionLength = Dats0.MaxLength
        End If
    End Sub
    ''' <summary>
    ''' Normalises the date typed into the box the user leaves, then reapplies month snapping
    ''' through MetAd_CheckedChanged.
    ''' </summary>
    Private Sub Dats_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Dats0.Leave, Dats1.Leave
        Dim Indx As Short
        Dim tStr As String

        Indx = VB.Mid(eventSender.name, 5, 1)
        If Indx = 0 Then
            tStr = Trim(Dats0.Text)
            ' FixDate decides validity; text it rejects is replaced by an empty box, and an empty
            ' box is never passed to it.
            If tStr <> "" And Not FixDate(tStr) Then
                tStr = ""
            End If
            Dats0.Text = tStr
        Else
            tStr = Trim(Dats1.Text)
            If tStr <> "" And Not FixDate(tStr) Then
                tStr = ""
            End If
            Dats1.Text = tStr
        End If
        ' Running the MetAd handler on each leave keeps both dates on whole-month bounds while
        ' MetAd is checked, even after the user edits them.
        MetAd_CheckedChanged(eventSender, eventArgs)
    End Sub

    ''' <summary>
    ''' Dispatches the three toolbar buttons by their position in the strip and checks the date
    ''' range rules before any writer runs.
    ''' </summary>
    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click
        Dim Button As System.Windows.Forms.ToolStripItem = CType(eventSender, System.Windows.Forms.ToolStripItem)
        ' Position 0 prints the check list, position 1 writes the file for the current CheckSel
        ' and position 2 closes the form.
        Select Case Button.Owner.Items.IndexOf(Button)
            Case 0
                PrtCheck()
            Case 1
                Select Case CheckSel
                    Case 0
                        WrtErgasKat()
                    Case 1
                        ' Without MetAd the user picks a schedule type from LbPopUp; PopSelected
                        ' holds the 1-based position of the choice in PopStr.
                        If MetAd.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                            PopStr = "Σταθερό Ωράριο|Μεταβαλλόμενο Ωράριο|Εξοδος|"
                            LbPopUp.ShowDialog()
                            ' The third entry cancels the whole action.
                            If PopSelected = 3 Then Exit Sub
                            Select Case PopSelected
                                Case 1
                                    If Trim(Dats0.Text) = "" Then
                                        Call ErrMess(11, "", "", 0)
                                        Exit Sub
                                    End If
                                    If Trim(Dats1.Text) <> "" Then
                                        ' The fixed schedule covers at most a week: from day 10 to
                                        ' day 16 gives 6 and passes, while day 10 to day 17 gives
                                        ' 7 and is rejected. A blank second date is allowed and
                                        ' means six days after the first.
                                        If CDate(Dats1.Text).ToOADate - CDate(Dats0.Text).ToOADate > 6 Then
                                            Call ErrMess(11, "", "", 0)
                                            Exit Sub
                                        End If
                                    End If
                                    WrtCtXronoErgas()
                                Case 2
                                    If Trim(Dats0.Text) = "" Or Trim(Dats1.Text) = "" Then
                                        Call ErrMess(11, "", "", 0)
                                        Exit Sub
                                    End If
                                    ' The variable schedule needs both dates within a single
                                    ' calendar month, because WrtMetXronoErgas loads one month of
                                    ' records and indexes it by day of month.
                                    If Month(Dats1.Text) <> Month(Dats0.Text) Or Year(Dats1.Text) <> Year(Dats0.Text) Then
                                        Call ErrMess(11, "", "", 0)
                                        Exit Sub
                                    End If
                                    WrtMetXronoErgas()
                            End Select
                        Else
                            ' With MetAd checked the leave file is written, and it carries the
                            ' same one-month rule as the variable schedule.
                            If Trim(Dats0.Text) = "" Or Trim(Dats1.Text) = "" Then
                                Call ErrMess(11, "", "", 0)
                                Exit Sub
                            End If
                            If Month(Dats1.Text) <> Month(Dats0.Text) Or Year(Dats1.Text) <> Year(Dats0.Text) Then
                                Call ErrMess(11, "", "", 0)
                                Exit Sub
                            End If
                            WrtMetAdeia()
                        End If
                End Select

            Case 2
                Exodos()
        End Select
    End Sub
    ''' <summary>
    ''' Lists, one line per problem, employees whose weekly hours, agreed hours or flag characters 2
    ''' and 3 of Enflags are zero, and shows the list in a print preview.
    ''' </summary>
    Private Sub PrtCheck()
        Dim tStr As String
        Dim GL As New Lbprint

        ' Resetting KeyPr makes the next activation of this form, after the preview closes, put
        ' focus back on Ccode.
        KeyPr = 0

        Dim Msg As String
        tStr = ""
        ' Uses the same employee filters as the writers but without the Right(Enflags,2) test, so
        ' employees whose flags would stop them being written are still listed.
        Sql = "Select Ergaz.Ccode,Ergaz.Ecode,Eepon,Eonoma,Eypo,YweekAp,Enflags,EsymbOr From (Ergaz Inner Join Ypo On Ypo.Ccode=Ergaz.Ccode And Ypo.Ycode=Ergaz.Eypo) Inner Join ErgRest On ErgRest.Ccode=Ergaz.Ccode And ErgRest.Ecode=Ergaz.Ecode Where Eoikodom=0 And EypalOrom<=2 And Ergaz.Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "' And " & "Exists (Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And (Rtrim(Dapol)='' Or Left(Dapol,6)>='" & Format(Sdate, "yyyyMM") & "')) " & "Order By Eepon"
        RstRslt.Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RstRslt.RecordCount > 0 Then
            GL.MdiParent = Main
            GL.Show()
            GL.InitTitles("LbCompDt  ErgDt", "Εταιρεία  Εργ/μενος ")
            RstRslt.MoveFirst()
            ' First line: the company name padded to 41 columns, with the company code as the
            ' second argument.
            GL.PutLine(Cepon.Text & New String(" ", 41 - Len(Cepon.Text)) & "1^   ", Ccode.Text)
            Do Until RstRslt.EOF
                ' Field 5 is YweekAp; a value of 0 means no weekly employment figure.
                If Trim(RstRslt.Fields(5).Value) = 0 Then
                    Msg = "Αόριστη Εβδομαδιαία Απασχόληση"
                    Msg = Msg & New String(" ", 40 - Len(Msg))
                    ' Columns are padded to fixed widths: code 11, surname 31, first name 16 and
                    ' message 40; the widths add up to the column headers set below.
                    tStr = RstRslt.Fields(1).Value & New String(" ", 11 - Len(RstRslt.Fields(1).Value)) & RstRslt.Fields(2).Value & New String(" ", 31 - Len(RstRslt.Fields(2).Value)) & RstRslt.Fields(3).Value & New String(" ", 16 - Len(RstRslt.Fields(3).Value)) & Msg
                    ' The second argument repeats the company code, padded to 47 and then to 10,
                    ' followed by the employee code padded to 10.
                    GL.PutLine(tStr & "2    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)))
                End If
                If Trim(RstRslt.Fields(7).Value) = 0 Then
                    Msg = "Αόριστο Συμβατικό Ωράριο Π.Απ."
                    Msg = Msg & New String(" ", 40 - Len(Msg))
                    tStr = RstRslt.Fields(1).Value & New String(" ", 11 - Len(RstRslt.Fields(1).Value)) & RstRslt.Fields(2).Value & New String(" ", 31 - Len(RstRslt.Fields(2).Value)) & RstRslt.Fields(3).Value & New String(" ", 16 - Len(RstRslt.Fields(3).Value)) & Msg
                    GL.PutLine(tStr & "2    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)))
                End If
                ' Enflags is read by position: character 2 and character 3 each produce their own
                ' line when they are "0", the same characters WrtErgasKat writes as the digital
                ' organisation and card flags.
                If Mid(RstRslt.Fields(6).Value, 2, 1) = "0" Then
                    Msg = "Ψηφιακή Οργάνωση Χρόνου Εργασίας=Οχι"
                    Msg = Msg & New String(" ", 40 - Len(Msg))
                    tStr = RstRslt.Fields(1).Value & New String(" ", 11 - Len(RstRslt.Fields(1).Value)) & RstRslt.Fields(2).Value & New String(" ", 31 - Len(RstRslt.Fields(2).Value)) & RstRslt.Fields(3).Value & New String(" ", 16 - Len(RstRslt.Fields(3).Value)) & Msg
                    GL.PutLine(tStr & "2    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)))
                End If
                If Mid(RstRslt.Fields(6).Value, 3, 1) = "0" Then
                    Msg = "Καρτα εργασίας=Οχι"
                    Msg = Msg & New String(" ", 40 - Len(Msg))
                    tStr = RstRslt.Fields(1).Value & New String(" ", 11 - Len(RstRslt.Fields(1).Value)) & RstRslt.Fields(2).Value & New String(" ", 31 - Len(RstRslt.Fields(2).Value)) & RstRslt.Fields(3).Value & New String(" ", 16 - Len(RstRslt.Fields(3).Value)) & Msg
                    GL.PutLine(tStr & "2    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)))
                End If
                RstRslt.MoveNext()
            Loop
            ' Titles are set after all lines are in, then Initprint and PictPages lay out the
            ' pages.
            GL.FixTitles("Ελεχγος Αρχείων", 0, False)
            GL.FixTitles("Εταιρεία                               |", 1, True)
            GL.FixTitles("Κωδικός   |Επώνυμο                       |Ονομα          |Πρόβλημα                                |", 2, True)
            GL.Initprint(98, 3, 0.0!, 0, True, True, False, "", "Sample Company", "")
            GL.PictPages()
        Else
            ' Message 18 is shown when the company has no matching employees, and no preview is
            ' opened.
            Call ErrMess(18, "", "", 0)
        End If
        ' Closed on both paths, so the next query can reopen the shared recordset.
        RstRslt.Close()
    End Sub

    ''' <summary>
    ''' Writes one WorkingStatusChanges XML file for the company, with a single header from the
    ''' first selected row and one Ergazomenos element per selected employee.
    ''' </summary>
    Private Sub WrtErgasKat()
        Dim WwrtFil, WrkMonth As Boolean
        Dim FrWd, FrMin, ToWd, ToMin As Byte
        Dim Min As Long

        ' Any runtime error jumps to CloseAll, which shows its text and then falls into CloseAll1,
        ' so file 1 and the recordset are closed on every path.
        On Error GoTo CloseAll
        Sql = "Select Ergaz.Ccode,Ergaz.Ecode,Eypo,YweekAp,Enflags,EsymbOr,CikaCode,CikaPass," & "Lmemo,Ypar,YprotPin,YdatPin,Eafm,Eepon,Eonoma+Eonoma1,EprosTm,OdialIncl,Odial From (((Ergaz Inner Join Ypo On Ypo.Ccode=Ergaz.Ccode And Ypo.Ycode=Ergaz.Eypo) " & "Inner Join ErgRest On ErgRest.Ccode=Ergaz.Ccode And ErgRest.Ecode=Ergaz.Ecode) " & "Inner Join Company On Ergaz.Ccode=Company.Ccode) " & "Inner Join Orario On Ergaz.Eorario=Orario.Ocode Where Eoikodom=0 And EypalOrom<=2 And Ergaz.Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "' And " & "Exists (Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And (Rtrim(Dapol)='' Or Left(Dapol,6)>='" & Format(Sdate, "yyyyMM") & "')) " & "Order By Eepon"
        RstRslt.Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RstRslt.RecordCount > 0 Then
            RstRslt.MoveFirst()
            WrkMonth = False
            Min = 1
            Do Until RstRslt.EOF
                ' Min counts rows from 1 in this query's order, and the row is written when
                ' character Min of ScrStr is "1" or when ScrStr is empty; with ScrStr = "101",
                ' rows 1 and 3 are written and row 2 is skipped.
                If (Mid(ScrStr, Min, 1) = "1" And ScrStr <> "") Or ScrStr = "" Then
                    ' The file is opened, and its header written, only when the first selected row
                    ' is reached, so a mask that selects no one produces no file and no message.
                    If Not WrkMonth Then
                        FlExtName = "C:\" & Trim(RstRslt.Fields(0).Value) & ".xml"
                        WwrtFil = GetFile(Trim(RstRslt.Fields(0).Value), "")
                        ' When GetFile returns False the method leaves through CloseAll1 before
                        ' anything is opened.
                        If Not WwrtFil Then GoTo CloseAll1
                        FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)
                        ' The first line starts with the three characters of the UTF-8 byte order
                        ' mark, followed by the XML declaration.
                        PrintLine(1, Chr(&HEF) & Chr(&HBB) & Chr(&HBF) & "<?xml version=" & Chr(34) & "1.0" & Chr(34) & " encoding=" & Chr(34) & "utf-8" & Chr(34) & "?>")
                        PrintLine(1, "<WorkingStatusChanges xmlns:xs=" & Chr(34) & "http://www.w3.org/2001/XMLSchema" & Chr(34) & " xmlns=" & Chr(34) & "http://www.yeka.gr/WorkingStatus" & Chr(34) & ">")
                        ' Company credentials and the second character of Lmemo are stored in
                        ' shared variables from the first selected row; this form doesn't read
                        ' them again.
                        IkaCode = RstRslt.Fields(6).Value
                        IkaPass = RstRslt.Fields(7).Value
                        CodYeka = Val(Mid(RstRslt.Fields(8).Value, 2, 1))
                        PrintLine(1, "<WorkingStatusChange xmlns=" & Chr(34) & Chr(34) & ">")
                        PrintLine(1, "<f_aa_pararthmatos>" & Trim(RstRslt.Fields(9).Value) & "</f_aa_pararthmatos>")
                        If Trim(RstRslt.Fields(10).Value) <> "" Then
                            PrintLine(1, "<f_rel_protocol>" & ConvStrUtf(Trim(RstRslt.Fields(10).Value)) & "</f_rel_protocol>")
                        Else
                            PrintLine(1, "<f_rel_protocol></f_rel_protocol>")
                        End If
                        If Trim(RstRslt.Fields(11).Value) <> "" Then
                            ' YdatPin is held as ddMMyyyy and written as dd/MM/yyyy by cutting it
                            ' at characters 1, 3 and 5.
                            PrintLine(1, "<f_rel_date>" & Mid(RstRslt.Fields(11).Value, 1, 2) & "/" & Mid(RstRslt.Fields(11).Value, 3, 2) & "/" & Mid(RstRslt.Fields(11).Value, 5, 4) & "</f_rel_date>")
                        Else
                            PrintLine(1, "<f_rel_date></f_rel_date>")
                        End If
                        PrintLine(1, "<f_comments></f_comments>")
                        PrintLine(1, "<Ergazomenoi>")
                        WrkMonth = True
                    End If
                    PrintLine(1, "<Ergazomenos>")
                    ' Only the first nine characters of Eafm are written.
                    PrintLine(1, "<f_afm>" & VB.Left(RstRslt.Fields(12).Value, 9) & "</f_afm>")
                    PrintLine(1, "<f_eponymo>" & ConvStrUtf(Trim(RstRslt.Fields(13).Value)) & "</f_eponymo>")
                    PrintLine(1, "<f_onoma>" & ConvStrUtf(Trim(RstRslt.Fields(14).Value)) & "</f_onoma>")
                    PrintLine(1, "<f_date>" & Format(Sdate, "dd/MM/yyyy") & "</f_date>")
                    PrintLine(1, "<f_working_time_digital_organization>" & Mid(RstRslt.Fields(4).Value, 2, 1) & "</f_working_time_digital_organization>")
                    PrintLine(1, "<f_full_employment_hours>" & Format(RstRslt.Fields(5).Value, "#0.0") & "</f_full_employment_hours>")
                    ' YweekAp = 1 is written as a 5-day week; any other value is written as 6.
                    PrintLine(1, "<f_week_days>" & IIf(RstRslt.Fields(3).Value = 1, "5", "6") & "</f_week_days>")
                    PrintLine(1, "<f_euelikto_wrario_minutes>" & CType(RstRslt.Fields(15).Value, String) & "</f_euelikto_wrario_minutes>")
                    PrintLine(1, "<f_working_card>" & Mid(RstRslt.Fields(4).Value, 3, 1) & "</f_working_card>")
                    Dim tStr As String
                    tStr = ""
                    If Trim(RstRslt.Fields(17).Value) <> "" Then
                        ' Odial is read at characters 1, 4, 7 and 10 as two hour:minute pairs; for
                        ' a text like 13:00-13:30 this gives (13 - 13) * 60 + 30 - 0 = 30 minutes.
                        FrWd = CType(Val(Mid(RstRslt.Fields(17).Value, 1, 2)), Byte)
                        FrMin = CType(Val(Mid(RstRslt.Fields(17).Value, 4, 2)), Byte)
                        ToWd = CType(Val(Mid(RstRslt.Fields(17).Value, 7, 2)), Byte)
                        ToMin = CType(Val(Mid(RstRslt.Fields(17).Value, 10, 2)), Byte)
                        ' A break that crosses midnight, such as 23:50-00:20, has its end hour
                        ' raised by 24, so (24 - 23) * 60 + 20 - 50 = 30.
                        If FrWd > ToWd Then ToWd = ToWd + 24
                        tStr = CStr((ToWd - FrWd) * 60 + ToMin - FrMin)
                    End If
                    If tStr <> "" Then
                        PrintLine(1, "<f_dialeimma_minutes>" & tStr & "</f_dialeimma_minutes>")
                    Else
                        PrintLine(1, "<f_dialeimma_minutes>0</f_dialeimma_minutes>")
                    End If
                    ' OdialIncl 0 is written as 1 and OdialIncl 1 as 0; any other value writes no
                    ' element at all.
                    Select Case RstRslt.Fields(16).Value
                        Case 0
                            PrintLine(1, "<f_dialeimma_entos_wrariou>1</f_dialeimma_entos_wrariou>")
                        Case 1
                            PrintLine(1, "<f_dialeimma_entos_wrariou>0</f_dialeimma_entos_wrariou>")
                    End Select
                    PrintLine(1, "</Ergazomenos>")
                End If
                Min = Min + 1
                RstRslt.MoveNext()
            Loop
            ' The closing tags and the success message follow only when a file was opened, so
            ' WrkMonth also shows whether file 1 is open.
            If WrkMonth Then
                PrintLine(1, "</Ergazomenoi>")
                PrintLine(1, "</WorkingStatusChange>")
                PrintLine(1, "</WorkingStatusChanges>")
                FileClose(1)
                ' After message 43 the InterMazKart dialog is shown while CheckSel is still 0.
                Call ErrMess(43, "", "", 0)
                InterMazKart.ShowDialog()
            End If
        End If
        ' The success path skips the error message and goes straight to cleanup.
        GoTo CloseAll1
CloseAll:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
' FileClose(1) is also reached after the normal close above and after a GetFile refusal, so the
' cleanup runs on every exit.
CloseAll1:
        FileClose(1)
        RstRslt.Close()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Writes a WTOS file for the fixed weekly schedule: for each selected employee, one entry per
    ''' day from Dats0 to Dats1, built from the schedule held in Oores.
    ''' </summary>
    Private Sub WrtCtXronoErgas()
        Dim z As Integer
        Dim WwrtFil, WrkMonth As Boolean
        Dim Days As System.DateTime()
        Dim WkDay As Byte
        Dim No As Integer
        Dim Min As Long
        Dim ItWk(6, 3) As String

        On Error GoTo CloseAll
        ReDim Days(2)

        ' Days(0) and Days(1) bound the range and Days(2) is the day being written; CDate reads
        ' the box text, which Dats_Leave has already checked.
        Days(0) = CDate(Dats0.Text)
        If Trim(Dats1.Text) <> "" Then
            Days(1) = CDate(Dats1.Text)
        Else
            ' A blank second date means a week: the start day plus six more days, matching the
            ' limit checked in Tools_ButtonClick.
            Days(1) = CDate(Dats0.Text).AddDays(6)
        End If
        Sql = "Select Ergaz.Ccode,Ergaz.Ecode,CikaCode,CikaPass," & "Lmemo,Ypar,YprotPin,YdatPin,Eafm,Eepon,Eonoma+Eonoma1,Oores From (((Ergaz Inner Join Ypo On Ypo.Ccode=Ergaz.Ccode And Ypo.Ycode=Ergaz.Eypo) " & "Inner Join ErgRest On ErgRest.Ccode=Ergaz.Ccode And ErgRest.Ecode=Ergaz.Ecode) " & "Inner Join Company On Ergaz.Ccode=Company.Ccode) " & "Inner Join Orario On Ergaz.Eorario=Orario.Ocode Where Right(EnFlags,2)='11' And Eoikodom=0 And EypalOrom<=2 And Ergaz.Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "' And " & "Exists (Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And (Rtrim(Dapol)='' Or Left(Dapol,6)>='" & Format(Sdate, "yyyyMM") & "')) " & "Order By Eepon"
        RstRslt.Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RstRslt.RecordCount > 0 Then
            RstRslt.MoveFirst()
            WrkMonth = False
            Min = 1
            Do Until RstRslt.EOF
                If (Mid(ScrStr, Min, 1) = "1" And ScrStr <> "") Or ScrStr = "" Then
                    If Not WrkMonth Then
                        FlExtName = "C:\" & Trim(RstRslt.Fields(0).Value) & ".xml"
                        WwrtFil = GetFile(Trim(RstRslt.Fields(0).Value), "")
                        If Not WwrtFil Then GoTo CloseAll1
                        FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)
                        PrintLine(1, Chr(&HEF) & Chr(&HBB) & Chr(&HBF) & "<?xml version=" & Chr(34) & "1.0" & Chr(34) & " encoding=" & Chr(34) & "utf-8" & Chr(34) & "?>")
                        PrintLine(1, "<WTOS xmlns:xs=" & Chr(34) & "http://www.w3.org/2001/XMLSchema" & Chr(34) & " xmlns=" & Chr(34) & "http://www.yeka.gr/WTO" & Chr(34) & ">")
                        IkaCode = RstRslt.Fields(2).Value
                        IkaPass = RstRslt.Fields(3).Value
                        CodYeka = Val(Mid(RstRslt.Fields(4).Value, 2, 1))
                        PrintLine(1, "<WTO xmlns=" & Chr(34) & Chr(34) & ">")
                        PrintLine(1, "<f_aa_pararthmatos>" & Trim(RstRslt.Fields(5).Value) & "</f_aa_pararthmatos>")
                        If Trim(RstRslt.Fields(6).Value) <> "" Then
                            PrintLine(1, "<f_rel_protocol>" & ConvStrUtf(Trim(RstRslt.Fields(6).Value)) & "</f_rel_protocol>")
                        Else
                            PrintLine(1, "<f_rel_protocol></f_rel_protocol>")
                        End If
                        If Trim(RstRslt.Fields(7).Value) <> "" Then
                            PrintLine(1, "<f_rel_date>" & Mid(RstRslt.Fields(7).Value, 1, 2) & "/" & Mid(RstRslt.Fields(7).Value, 3, 2) & "/" & Mid(RstRslt.Fields(7).Value, 5, 4) & "</f_rel_date>")
                        Else
                            PrintLine(1, "<f_rel_date></f_rel_date>")
                        End If
                        PrintLine(1, "<f_comments></f_comments>")
                        PrintLine(1, "<f_from_date>" & Dats0.Text & "</f_from_date>")
                        PrintLine(1, "<f_to_date>" & Trim(Dats1.Text) & "</f_to_date>")
                        PrintLine(1, "<Ergazomenoi>")
                        WrkMonth = True
                    End If
                    ' Oores is a fixed-width text: the first shift's from and to times (5
                    ' characters each) for Monday to Saturday start at characters 1, 11, 21 and so
                    ' on, and the second shift at 71, 81 and so on. Tuesday (No = 1) reads
                    ' characters 11, 16, 81 and 86.
                    For No = 0 To 5
                        ItWk(No + 1, 0) = Trim(Mid(RstRslt.Fields(11).Value, (No * 10) + 1, 5))
                        ItWk(No + 1, 1) = Trim(Mid(RstRslt.Fields(11).Value, (No * 10) + 6, 5))
                        ItWk(No + 1, 2) = Trim(Mid(RstRslt.Fields(11).Value, (No * 10) + 71, 5))
                        ItWk(No + 1, 3) = Trim(Mid(RstRslt.Fields(11).Value, (No * 10) + 76, 5))
                    Next No
                    ' Sunday sits after Saturday in each block, at 61 and 66 for the first shift
                    ' and 131 and 136 for the second, and goes to row 0 so that rows line up with
                    ' the weekday numbers used below.
                    ItWk(0, 0) = Trim(Mid(RstRslt.Fields(11).Value, 61, 5))
                    ItWk(0, 1) = Trim(Mid(RstRslt.Fields(11).Value, 66, 5))
                    ItWk(0, 2) = Trim(Mid(RstRslt.Fields(11).Value, 131, 5))
                    ItWk(0, 3) = Trim(Mid(RstRslt.Fields(11).Value, 136, 5))
                    ' Loops over the day serial numbers from the first date to the last, both
                    ' inclusive; z minus the start serial gives the number of days to add, so a
                    ' 7-day range writes 7 entries per employee.
                    For z = Days(0).ToOADate To Days(1).ToOADate
                        Days(2) = Days(0).AddDays(z - Days(0).ToOADate)
                        PrintLine(1, "<ErgazomenoiWTO>")
                        PrintLine(1, "<f_afm>" & VB.Left(RstRslt.Fields(8).Value, 9) & "</f_afm>")
                        PrintLine(1, "<f_eponymo>" & ConvStrUtf(Trim(RstRslt.Fields(9).Value)) & "</f_eponymo>")
                        PrintLine(1, "<f_onoma>" & ConvStrUtf(Trim(RstRslt.Fields(10).Value)) & "</f_onoma>")
                        ' Weekday with Sunday first, minus 1, gives 0 for Sunday up to 6 for
                        ' Saturday, the same numbering as the ItWk rows and the value written in
                        ' f_day.
                        WkDay = Weekday(Days(2), FirstDayOfWeek.Sunday) - 1
                        ' A day with a blank first-shift start is written as a non-working entry
                        ' with empty times; otherwise the first shift is written.
                        If ItWk(WkDay, 0) <> "" Then
                            PrintLine(1, "<f_day>" & Weekday(Days(2), FirstDayOfWeek.Sunday) - 1 & "</f_day>")
                            PrintLine(1, "<ErgazomenosAnalytics>")
                            PrintLine(1, "<ErgazomenosWTOAnalytics>")
                            PrintLine(1, "<f_type>" & ConvStrUtf("ΕΡΓ") & "</f_type>")
                            PrintLine(1, "<f_from>" & ItWk(WkDay, 0) & "</f_from>")
                            PrintLine(1, "<f_to>" & ItWk(WkDay, 1) & "</f_to>")
                            ' The second shift is added inside the same analytics element only
                            ' when its start time is present.
                            If ItWk(WkDay, 2) <> "" Then
                                PrintLine(1, "<f_type>" & ConvStrUtf("ΕΡΓ") & "</f_type>")
                                PrintLine(1, "<f_from>" & ItWk(WkDay, 2) & "</f_from>")
                                PrintLine(1, "<f_to>" & ItWk(WkDay, 3) & "</f_to>")
                            End If
                            PrintLine(1, "</ErgazomenosWTOAnalytics>")
                            PrintLine(1, "</ErgazomenosAnalytics>")
                        Else
                            PrintLine(1, "<f_day>" & Weekday(Days(2), FirstDayOfWeek.Sunday) - 1 & "</f_day>")
                            PrintLine(1, "<ErgazomenosAnalytics>")
                            PrintLine(1, "<ErgazomenosWTOAnalytics>")
                            PrintLine(1, "<f_type>" & ConvStrUtf("ΑΝ") & "</f_type>")
                            PrintLine(1, "<f_from></f_from>")
                            PrintLine(1, "<f_to></f_to>")
                            PrintLine(1, "</ErgazomenosWTOAnalytics>")
                            PrintLine(1, "</ErgazomenosAnalytics>")
                        End If
                        PrintLine(1, "</ErgazomenoiWTO>")
                    Next
                End If
                Min = Min + 1
                RstRslt.MoveNext()
            Loop
            If WrkMonth Then
                PrintLine(1, "</Ergazomenoi>")
                PrintLine(1, "</WTO>")
                PrintLine(1, "</WTOS>")
                FileClose(1)
                Call ErrMess(43, "", "", 0)
                InterMazKart.ShowDialog()
            End If
        End If
        GoTo CloseAll1
CloseAll:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
CloseAll1:
        FileClose(1)
        RstRslt.Close()
        Exit Sub
    End Sub
    ''' <summary>
    ''' Writes a WTOS file for a variable schedule over one month; employees with EcalcType 3 take
    ''' each day from their monthly record, and all others take it from the weekly Oores schedule as
    ''' in WrtCtXronoErgas.
    ''' </summary>
    Private Sub WrtMetXronoErgas()
        Dim z As Integer
        Dim WwrtFil, WrkMonth As Boolean
        Dim Kr As Kinrec
        Dim Days As System.DateTime()
        Dim WkDay As Byte
        Dim No As Integer
        Dim Min As Long
        Dim ItWk(6, 3) As String


        On Error GoTo CloseAll

        ' Kr is reused for every EcalcType 3 employee, and each use overwrites its keys before
        ' LoadKinKin.
        Kr.Initialize()
        ReDim Days(2)

        Days(0) = CDate(Dats0.Text)
        ' Both dates are required here; Tools_ButtonClick has already checked that they are
        ' present and fall in the same month.
        Days(1) = CDate(Dats1.Text)
        Sql = "Select Ergaz.Ccode,Ergaz.Ecode,CikaCode,CikaPass," & "Lmemo,Ypar,YprotPin,YdatPin,Eafm,Eepon,Eonoma+Eonoma1,Oores,EcalcType From (((Ergaz Inner Join Ypo On Ypo.Ccode=Ergaz.Ccode And Ypo.Ycode=Ergaz.Eypo) " & "Inner Join ErgRest On ErgRest.Ccode=Ergaz.Ccode And ErgRest.Ecode=Ergaz.Ecode) " & "Inner Join Company On Ergaz.Ccode=Company.Ccode) " & "Inner Join Orario On Ergaz.Eorario=Orario.Ocode Where Right(EnFlags,2)='11' And Eoikodom = 0 And EypalOrom <= 2 And Ergaz.Ccode ='" & Replace(Trim(Ccode.Text), "'", "''") & "' And " & "Exists (Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And (Rtrim(Dapol)='' Or Left(Dapol,6)>='" & Format(Sdate, "yyyyMM") & "')) " & "Order By Eepon"
        RstRslt.Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RstRslt.RecordCount > 0 Then
            RstRslt.MoveFirst()
            WrkMonth = False
            Min = 1
            Do Until RstRslt.EOF
                If (Mid(ScrStr, Min, 1) = "1" And ScrStr <> "") Or ScrStr = "" Then
                    If Not WrkMonth Then
                        FlExtName = "C:\" & Trim(RstRslt.Fields(0).Value) & ".xml"
                        WwrtFil = GetFile(Trim(RstRslt.Fields(0).Value), "")
                        If Not WwrtFil Then GoTo CloseAll1
                        FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)
                        PrintLine(1, Chr(&HEF) & Chr(&HBB) & Chr(&HBF) & "<?xml version=" & Chr(34) & "1.0" & Chr(34) & " encoding=" & Chr(34) & "utf-8" & Chr(34) & "?>")
                        PrintLine(1, "<WTOS xmlns:xs=" & Chr(34) & "http://www.w3.org/2001/XMLSchema" & Chr(34) & " xmlns=" & Chr(34) & "http://www.yeka.gr/WTO" & Chr(34) & ">")
                        IkaCode = RstRslt.Fields(2).Value
                        IkaPass = RstRslt.Fields(3).Value
                        CodYeka = Val(Mid(RstRslt.Fields(4).Value, 2, 1))
                        PrintLine(1, "<WTO xmlns=" & Chr(34) & Chr(34) & ">")
                        PrintLine(1, "<f_aa_pararthmatos>" & Trim(RstRslt.Fields(5).Value) & "</f_aa_pararthmatos>")
                        If Trim(RstRslt.Fields(6).Value) <> "" Then
                            PrintLine(1, "<f_rel_protocol>" & ConvStrUtf(Trim(RstRslt.Fields(6).Value)) & "</f_rel_protocol>")
                        Else
                            PrintLine(1, "<f_rel_protocol></f_rel_protocol>")
                        End If
                        If Trim(RstRslt.Fields(7).Value) <> "" Then
                            PrintLine(1, "<f_rel_date>" & Mid(RstRslt.Fields(7).Value, 1, 2) & "/" & Mid(RstRslt.Fields(7).Value, 3, 2) & "/" & Mid(RstRslt.Fields(7).Value, 5, 4) & "</f_rel_date>")
                        Else
                            PrintLine(1, "<f_rel_date></f_rel_date>")
                        End If
                        PrintLine(1, "<f_comments></f_comments>")
                        PrintLine(1, "<f_from_date>" & Dats0.Text & "</f_from_date>")
                        PrintLine(1, "<f_to_date>" & Dats1.Text & "</f_to_date>")
                        PrintLine(1, "<Ergazomenoi>")
                        WrkMonth = True
                    End If
                    ' Field 12 is EcalcType; only value 3 uses the monthly record, and any other
                    ' value falls through to the weekly schedule.
                    If (RstRslt.Fields(12).Value) = 3 Then
                        Kr.Ccode = CType(RstRslt.Fields(0).Value, String)
                        Kr.Ecode = CType(RstRslt.Fields(1).Value, String)
                        ' The record is keyed by company, employee, year, month and Kapod 0, taken
                        ' from the first date; since the range stays within one month, this one
                        ' record covers every day of it.
                        Kr.Ketos = Year(Days(0))
                        Kr.Kmonth = Month(Days(0))
                        Kr.Kapod = 0
                        LoadKinKin(Kr, False, True, True, False, False, False, False, False)
                        ' The day loop runs only when Ketos and Kmonth are still non-zero after
                        ' LoadKinKin; otherwise this employee gets no entries at all.
                        If Kr.Ketos <> 0 And Kr.Kmonth <> 0 Then
                            For z = Days(0).ToOADate To Days(1).ToOADate
                                Days(2) = Days(0).AddDays(z - Days(0).ToOADate)
                                PrintLine(1, "<ErgazomenoiWTO>")
                                PrintLine(1, "<f_afm>" & VB.Left(RstRslt.Fields(8).Value, 9) & "</f_afm>")
                                PrintLine(1, "<f_eponymo>" & ConvStrUtf(Trim(RstRslt.Fields(9).Value)) & "</f_eponymo>")
                                PrintLine(1, "<f_onoma>" & ConvStrUtf(Trim(RstRslt.Fields(10).Value)) & "</f_onoma>")
                                ' Xhmer and Xadia hold one character per day of the month, so day
                                ' 15 reads character 15; a day counts as worked when Xhmer has "1"
                                ' there and Xadia has "0".
                                If Mid(Kr.Xhmer, VB.Day(Days(2)), 1) = "1" And Mid(Kr.Xadia, VB.Day(Days(2)), 1) = "0" Then
                                    PrintLine(1, "<f_date>" & Format(Days(2), "dd/MM/yyyy") & "</f_date>")
                                    PrintLine(1, "<ErgazomenosAnalytics>")
                                    PrintLine(1, "<ErgazomenosWTOAnalytics>")
                                    PrintLine(1, "<f_type>" & ConvStrUtf("ΕΡΓ") & "</f_type>")
                                    ' Xores rows start at 0, so day 15 uses row 14; columns 0 and
                                    ' 1 hold the first shift and columns 2 and 3 the second.
                                    PrintLine(1, "<f_from>" & Kr.Xores(VB.Day(Days(2)) - 1, 0) & "</f_from>")
                                    PrintLine(1, "<f_to>" & Kr.Xores(VB.Day(Days(2)) - 1, 1) & "</f_to>")
                                    ' The second shift is written only when its end time (column
                                    ' 3) is not blank.
                                    If Trim(Kr.Xores(VB.Day(Days(2)) - 1, 3)) <> "" Then
                                        PrintLine(1, "<f_type>" & ConvStrUtf("ΕΡΓ") & "</f_type>")
                                        PrintLine(1, "<f_from>" & Kr.Xores(VB.Day(Days(2)) - 1, 2) & "</f_from>")
                                        PrintLine(1, "<f_to>" & Kr.Xores(VB.Day(Days(2)) - 1, 3) & "</f_to>")
                                    End If
                                    PrintLine(1, "</ErgazomenosWTOAnalytics>")
                                    PrintLine(1, "</ErgazomenosAnalytics>")
                                Else
                                    PrintLine(1, "<f_date>" & Format(Days(2), "dd/MM/yyyy") & "</f_date>")
                                    PrintLine(1, "<ErgazomenosAnalytics>")
                                    PrintLine(1, "<ErgazomenosWTOAnalytics>")
                                    ' Weekdays Monday to Friday (numbers 1 to 5) get a leave type
                                    ' when Xadia marks the day and the other type otherwise;
                                    ' Saturday and Sunday get the rest-day type.
                                    If Weekday(Days(2), FirstDayOfWeek.Sunday) - 1 <> 0 And Weekday(Days(2), FirstDayOfWeek.Sunday) - 1 <> 6 Then
                                        If Mid(Kr.Xadia, VB.Day(Days(2)), 1) = "1" Then
                                            PrintLine(1, "<f_type>" & ConvStrUtf("ΑΔΚΑΝ") & "</f_type>")
                                        Else
                                            PrintLine(1, "<f_type>" & ConvStrUtf("ΜΕ") & "</f_type>")
                                        End If
                                    Else
                                        PrintLine(1, "<f_type>" & ConvStrUtf("ΑΝ") & "</f_type>")
                                    End If
                                    PrintLine(1, "<f_from></f_from>")
                                    PrintLine(1, "<f_to></f_to>")
                                    PrintLine(1, "</ErgazomenosWTOAnalytics>")
                                    PrintLine(1, "</ErgazomenosAnalytics>")
                                End If
                                PrintLine(1, "</ErgazomenoiWTO>")
                            Next
                        End If
                    Else
                        ' Same parsing of Oores into ItWk as in WrtCtXronoErgas, but each entry
                        ' carries the full date instead of a weekday number.
                        For No = 0 To 5
                            ItWk(No + 1, 0) = Trim(Mid(RstRslt.Fields(11).Value, (No * 10) + 1, 5))
                            ItWk(No + 1, 1) = Trim(Mid(RstRslt.Fields(11).Value, (No * 10) + 6, 5))
                            ItWk(No + 1, 2) = Trim(Mid(RstRslt.Fields(11).Value, (No * 10) + 71, 5))
                            ItWk(No + 1, 3) = Trim(Mid(RstRslt.Fields(11).Value, (No * 10) + 76, 5))
                        Next No
                        ItWk(0, 0) = Trim(Mid(RstRslt.Fields(11).Value, 61, 5))
                        ItWk(0, 1) = Trim(Mid(RstRslt.Fields(11).Value, 66, 5))
                        ItWk(0, 2) = Trim(Mid(RstRslt.Fields(11).Value, 131, 5))
                        ItWk(0, 3) = Trim(Mid(RstRslt.Fields(11).Value, 136, 5))
                        For z = Days(0).ToOADate To Days(1).ToOADate
                            Days(2) = Days(0).AddDays(z - Days(0).ToOADate)
                            PrintLine(1, "<ErgazomenoiWTO>")
                            PrintLine(1, "<f_afm>" & VB.Left(RstRslt.Fields(8).Value, 9) & "</f_afm>")
                            PrintLine(1, "<f_eponymo>" & ConvStrUtf(Trim(RstRslt.Fields(9).Value)) & "</f_eponymo>")
                            PrintLine(1, "<f_onoma>" & ConvStrUtf(Trim(RstRslt.Fields(10).Value)) & "</f_onoma>")
                            WkDay = Weekday(Days(2), FirstDayOfWeek.Sunday) - 1
                            If ItWk(WkDay, 0) <> "" Then
                                PrintLine(1, "<f_date>" & Format(Days(2), "dd/MM/yyyy") & "</f_date>")
                                PrintLine(1, "<ErgazomenosAnalytics>")
                                PrintLine(1, "<ErgazomenosWTOAnalytics>")
                                PrintLine(1, "<f_type>" & ConvStrUtf("ΕΡΓ") & "</f_type>")
                                PrintLine(1, "<f_from>" & ItWk(WkDay, 0) & "</f_from>")
                                PrintLine(1, "<f_to>" & ItWk(WkDay, 1) & "</f_to>")
                                If ItWk(WkDay, 2) <> "" Then
                                    PrintLine(1, "<f_type>" & ConvStrUtf("ΕΡΓ") & "</f_type>")
                                    PrintLine(1, "<f_from>" & ItWk(WkDay, 2) & "</f_from>")
                                    PrintLine(1, "<f_to>" & ItWk(WkDay, 3) & "</f_to>")
                                End If
                                PrintLine(1, "</ErgazomenosWTOAnalytics>")
                                PrintLine(1, "</ErgazomenosAnalytics>")
                            Else
                                PrintLine(1, "<f_date>" & Format(Days(2), "dd/MM/yyyy") & "</f_date>")
                                PrintLine(1, "<ErgazomenosAnalytics>")
                                PrintLine(1, "<ErgazomenosWTOAnalytics>")
                                ' Unlike WrtCtXronoErgas, a Monday-to-Friday day with no scheduled
                                ' shift gets a different type from a weekend day.
                                If Weekday(Days(2), FirstDayOfWeek.Sunday) - 1 <> 0 And Weekday(Days(2), FirstDayOfWeek.Sunday) - 1 <> 6 Then
                                    PrintLine(1, "<f_type>" & ConvStrUtf("ΜΕ") & "</f_type>")
                                Else
                                    PrintLine(1, "<f_type>" & ConvStrUtf("ΑΝ") & "</f_type>")
                                End If
                                PrintLine(1, "<f_from></f_from>")
                                PrintLine(1, "<f_to></f_to>")
                                PrintLine(1, "</ErgazomenosWTOAnalytics>")
                                PrintLine(1, "</ErgazomenosAnalytics>")
                            End If
                            PrintLine(1, "</ErgazomenoiWTO>")
                        Next
                    End If
                End If
                Min = Min + 1
                RstRslt.MoveNext()
            Loop
            If WrkMonth Then
                PrintLine(1, "</Ergazomenoi>")
                PrintLine(1, "</WTO>")
                PrintLine(1, "</WTOS>")
                FileClose(1)
                Call ErrMess(43, "", "", 0)
                ' CheckSel is 2 only while InterMazKart is open and is set back to 1 afterwards;
                ' it isn't restored if ShowDialog raises an error, since the handler jumps
                ' straight to cleanup.
                CheckSel = 2

                InterMazKart.ShowDialog()
                CheckSel = 1
            End If
        End If
        GoTo CloseAll1
CloseAll:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
CloseAll1:
        FileClose(1)
        RstRslt.Close()
        Exit Sub
    End Sub
    ''' <summary>
    ''' Writes a WTOS file of leave days in one month: for EcalcType 0 or 1, leave periods held in
    ''' the monthly record, and for every selected employee, periods from ErgAdia that fall on
    ''' scheduled working days.
    ''' </summary>
    Private Sub WrtMetAdeia()
        Dim z As Integer
        Dim WwrtFil, WrkMonth As Boolean
        Dim Kr As Kinrec
        Dim RsAd As New ADODB.Recordset
        Dim Days As System.DateTime()
        Dim totDays As System.DateTime()
        Dim No As Integer
        Dim Min As Long
        Dim ItWk(6, 3) As String

        On Error GoTo CloseAll
        Kr.Initialize()

        ReDim Days(2)
        ' totDays holds three from/to pairs, (0,1), (2,3) and (4,5), from the monthly record, and
        ' is then reused for each ErgAdia period.
        ReDim totDays(5)

        Days(0) = CDate(Dats0.Text)
        Days(1) = CDate(Dats1.Text)
        Sql = "Select Ergaz.Ccode,Ergaz.Ecode,CikaCode,CikaPass," & "Lmemo,Ypar,YprotPin,YdatPin,Eafm,Eepon,Eonoma+Eonoma1,Oores,EcalcType From (((Ergaz Inner Join Ypo On Ypo.Ccode=Ergaz.Ccode And Ypo.Ycode=Ergaz.Eypo) " & "Inner Join ErgRest On ErgRest.Ccode=Ergaz.Ccode And ErgRest.Ecode=Ergaz.Ecode) " & "Inner Join Company On Ergaz.Ccode=Company.Ccode) " & "Inner Join Orario On Ergaz.Eorario=Orario.Ocode Where Right(Enflags,2)='11' And Eoikodom=0 And EypalOrom<=2 And Ergaz.Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "' And " & "Exists (Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And (Rtrim(Dapol)='' Or Left(Dapol,6)>='" & Format(Sdate, "yyyyMM") & "')) " & "Order By Eepon"
        RstRslt.Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RstRslt.RecordCount > 0 Then
            RstRslt.MoveFirst()
            WrkMonth = False
            Min = 1
            Do Until RstRslt.EOF
                If (Mid(ScrStr, Min, 1) = "1" And ScrStr <> "") Or ScrStr = "" Then
                    If Not WrkMonth Then
                        FlExtName = "C:\" & Trim(RstRslt.Fields(0).Value) & ".xml"
                        WwrtFil = GetFile(Trim(RstRslt.Fields(0).Value), "")
                        If Not WwrtFil Then GoTo CloseAll1
                        FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)
                        PrintLine(1, Chr(&HEF) & Chr(&HBB) & Chr(&HBF) & "<?xml version=" & Chr(34) & "1.0" & Chr(34) & " encoding=" & Chr(34) & "utf-8" & Chr(34) & "?>")
                        PrintLine(1, "<WTOS xmlns:xs=" & Chr(34) & "http://www.w3.org/2001/XMLSchema" & Chr(34) & " xmlns=" & Chr(34) & "http://www.yeka.gr/WTO" & Chr(34) & ">")
                        IkaCode = RstRslt.Fields(2).Value
                        IkaPass = RstRslt.Fields(3).Value
                        CodYeka = Val(Mid(RstRslt.Fields(4).Value, 2, 1))
                        PrintLine(1, "<WTO xmlns=" & Chr(34) & Chr(34) & ">")
                        PrintLine(1, "<f_aa_pararthmatos>" & Trim(RstRslt.Fields(5).Value) & "</f_aa_pararthmatos>")
                        If Trim(RstRslt.Fields(6).Value) <> "" Then
                            PrintLine(1, "<f_rel_protocol>" & ConvStrUtf(Trim(RstRslt.Fields(6).Value)) & "</f_rel_protocol>")
                        Else
                            PrintLine(1, "<f_rel_protocol></f_rel_protocol>")
                        End If
                        If Trim(RstRslt.Fields(7).Value) <> "" Then
                            PrintLine(1, "<f_rel_date>" & Mid(RstRslt.Fields(7).Value, 1, 2) & "/" & Mid(RstRslt.Fields(7).Value, 3, 2) & "/" & Mid(RstRslt.Fields(7).Value, 5, 4) & "</f_rel_date>")
                        Else
                            PrintLine(1, "<f_rel_date></f_rel_date>")
                        End If
                        PrintLine(1, "<f_comments></f_comments>")
                        PrintLine(1, "<f_from_date>" & Dats0.Text & "</f_from_date>")
                        PrintLine(1, "<f_to_date>" & Dats1.Text & "</f_to_date>")
                        PrintLine(1, "<Ergazomenoi>")
                        WrkMonth = True
                    End If

                    For No = 0 To 5
                        ItWk(No + 1, 0) = Trim(Mid(RstRslt.Fields(11).Value, (No * 10) + 1, 5))
                        ItWk(No + 1, 1) = Trim(Mid(RstRslt.Fields(11).Value, (No * 10) + 6, 5))
                        ItWk(No + 1, 2) = Trim(Mid(RstRslt.Fields(11).Value, (No * 10) + 71, 5))
                        ItWk(No + 1, 3) = Trim(Mid(RstRslt.Fields(11).Value, (No * 10) + 76, 5))
                    Next No
                    ItWk(0, 0) = Trim(Mid(RstRslt.Fields(11).Value, 61, 5))
                    ItWk(0, 1) = Trim(Mid(RstRslt.Fields(11).Value, 66, 5))
                    ItWk(0, 2) = Trim(Mid(RstRslt.Fields(11).Value, 131, 5))
                    ItWk(0, 3) = Trim(Mid(RstRslt.Fields(11).Value, 136, 5))

                    ' Only EcalcType 0 or 1 reads leave periods from the monthly record; every
                    ' selected employee still goes through the ErgAdia lookup below.
                    If RstRslt.Fields(12).Value <= 1 Then
                        Kr.Ccode = CType(RstRslt.Fields(0).Value, String)
                        Kr.Ecode = CType(RstRslt.Fields(1).Value, String)
                        Kr.Ketos = Year(Days(0))
                        Kr.Kmonth = Month(Days(0))
                        ' Kapod is 6 here, while WrtMetXronoErgas loads with 0.
                        Kr.Kapod = 6
                        LoadKinKin(Kr, False, True, True, False, False, False, False, False)
                        If Kr.Ketos <> 0 And Kr.Kmonth <> 0 Then
                            For No = 0 To 5
                                ' Each pair starts as the placeholder date in the code, so an
                                ' empty Kadeia slot makes a pair that no day in the range can fall
                                ' inside.
                                totDays(No) = "1/1/1900"
                                If Trim(Kr.Kadeia(No)) <> "" Then
                                    ' Kadeia entries hold ddMMyyyy and are rebuilt as dd/MM/yyyy,
                                    ' so CDate depends on a day-first date culture to read them.
                                    totDays(No) = CDate(Mid(Kr.Kadeia(No), 1, 2) & "/" & Mid(Kr.Kadeia(No), 3, 2) & "/" & Mid(Kr.Kadeia(No), 5, 4))
                                End If
                            Next No
                            For z = Days(0).ToOADate To Days(1).ToOADate
                                Days(2) = Days(0).AddDays(z - Days(0).ToOADate)
                                ' VB's And binds tighter than Or, so the test is (inside pair 0 or
                                ' pair 1 or pair 2) and not before Sdate.
                                If ((Days(2) >= totDays(0)) And (Days(2) <= totDays(1)) Or (Days(2) >= totDays(2)) And (Days(2) <= totDays(3)) Or (Days(2) >= totDays(4)) And (Days(2) <= totDays(5))) And (Days(2) >= Sdate) Then
                                    ' A leave day is written only on a weekday that has a
                                    ' first-shift start in Oores, so days off in the weekly
                                    ' schedule never appear as leave.
                                    If ItWk(Weekday(Days(2), FirstDayOfWeek.Sunday) - 1, 0) <> "" Then
                                        PrintLine(1, "<ErgazomenoiWTO>")
                                        PrintLine(1, "<f_afm>" & VB.Left(RstRslt.Fields(8).Value, 9) & "</f_afm>")
                                        PrintLine(1, "<f_eponymo>" & ConvStrUtf(Trim(RstRslt.Fields(9).Value)) & "</f_eponymo>")
                                        PrintLine(1, "<f_onoma>" & ConvStrUtf(Trim(RstRslt.Fields(10).Value)) & "</f_onoma>")
                                        PrintLine(1, "<f_date>" & Format(Days(2), "dd/MM/yyyy") & "</f_date>")
                                        PrintLine(1, "<ErgazomenosAnalytics>")
                                        PrintLine(1, "<ErgazomenosWTOAnalytics>")
                                        PrintLine(1, "<f_type>" & ConvStrUtf("ΑΔΚΑΝ") & "</f_type>")
                                        PrintLine(1, "<f_from></f_from>")
                                        PrintLine(1, "<f_to></f_to>")
                                        PrintLine(1, "</ErgazomenosWTOAnalytics>")
                                        PrintLine(1, "</ErgazomenosAnalytics>")
                                        PrintLine(1, "</ErgazomenoiWTO>")
                                    End If
                                End If
                            Next
                        End If
                    End If
                    ' ErgAdia types 0, 3, 7, 10 and 11 are left out, exactly the numbers FindAdia
                    ' has no code for. Only months are compared: a period is included when its
                    ' start month is not before the range's month and its end month is not after
                    ' it.
                    Sql = "Select * From ErgAdia Where AdType Not In (0,3,7,10,11) And Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "' And Ecode='" & Replace(RstRslt.Fields(1).Value & "", "'", "''") & "' And Left(Adate,6)>='" & Format(Days(0), "yyyyMM") & "' And Left(Edate,6)<='" & Format(Days(1), "yyyyMM") & "'"
                    RsAd.Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                    If RsAd.RecordCount > 0 Then
                        RsAd.MoveFirst()
                        Do Until RsAd.EOF
                            ' Adate and Edate (fields 3 and 4) are held as yyyyMMdd and rebuilt as
                            ' dd/MM/yyyy for CDate.
                            totDays(0) = CDate(Mid(RsAd.Fields(3).Value, 7, 2) & "/" & Mid(RsAd.Fields(3).Value, 5, 2) & "/" & Mid(RsAd.Fields(3).Value, 1, 4))
                            totDays(1) = CDate(Mid(RsAd.Fields(4).Value, 7, 2) & "/" & Mid(RsAd.Fields(4).Value, 5, 2) & "/" & Mid(RsAd.Fields(4).Value, 1, 4))
                            For z = Days(0).ToOADate To Days(1).ToOADate
                                Days(2) = Days(0).AddDays(z - Days(0).ToOADate)
                                ' Days outside the period, before Sdate, or outside the requested
                                ' range are skipped, because the loop only runs over the range
                                ' itself.
                                If (Days(2) >= totDays(0)) And (Days(2) <= totDays(1)) And (Days(2) >= Sdate) Then
                                    If ItWk(Weekday(Days(2), FirstDayOfWeek.Sunday) - 1, 0) <> "" Then
                                        PrintLine(1, "<ErgazomenoiWTO>")
                                        PrintLine(1, "<f_afm>" & VB.Left(RstRslt.Fields(8).Value, 9) & "</f_afm>")
                                        PrintLine(1, "<f_eponymo>" & ConvStrUtf(Trim(RstRslt.Fields(9).Value)) & "</f_eponymo>")
                                        PrintLine(1, "<f_onoma>" & ConvStrUtf(Trim(RstRslt.Fields(10).Value)) & "</f_onoma>")
                                        PrintLine(1, "<f_date>" & Format(Days(2), "dd/MM/yyyy") & "</f_date>")
                                        PrintLine(1, "<ErgazomenosAnalytics>")
                                        PrintLine(1, "<ErgazomenosWTOAnalytics>")
                                        ' The leave type number in field 2 is turned into its code
                                        ' by FindAdia.
                                        PrintLine(1, "<f_type>" & ConvStrUtf(FindAdia(CType(RsAd.Fields(2).Value, Byte))) & "</f_type>")
                                        PrintLine(1, "<f_from></f_from>")
                                        PrintLine(1, "<f_to></f_to>")
                                        PrintLine(1, "</ErgazomenosWTOAnalytics>")
                                        PrintLine(1, "</ErgazomenosAnalytics>")
                                        PrintLine(1, "</ErgazomenoiWTO>")
                                    End If
                                End If
                            Next
                            RsAd.MoveNext()
                        Loop
                    End If
                    ' RsAd is closed for each employee so that it can be reopened for the next
                    ' one.
                    RsAd.Close()
                End If
                Min = Min + 1
                RstRslt.MoveNext()
            Loop
            If WrkMonth Then
                PrintLine(1, "</Ergazomenoi>")
                PrintLine(1, "</WTO>")
                PrintLine(1, "</WTOS>")
                FileClose(1)
                Call ErrMess(43, "", "", 0)

                ' CheckSel is 3 only while InterMazKart is open, then set back to 1, mirroring the
                ' 2 used by WrtMetXronoErgas.
                CheckSel = 3
                InterMazKart.ShowDialog()
                CheckSel = 1
            End If
        End If
        GoTo CloseAll1
CloseAll:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
CloseAll1:
        FileClose(1)
        RstRslt.Close()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Maps an ErgAdia leave type number to the code written in f_type; the numbers 0, 3, 7, 10, 11
    ''' and anything above 31 match no case, so the function returns Nothing for them.
    ''' </summary>
    Private Function FindAdia(ByVal AdiaNo As Byte) As String
        Select Case AdiaNo
            Case 1
                FindAdia = "ΑΔΓΟΝ"
            Case 2
                FindAdia = "ΑΔΓΑΜ"
            Case 4
                FindAdia = "ΑΔΕΚΦ"
            Case 5
                FindAdia = "ΑΔΘΣΥΓ"
            Case 6
                FindAdia = "ΑΔΣΕΑΑ"
            Case 8
                FindAdia = "ΑΔΦΠ"
            Case 9
                FindAdia = "ΑΔΜΑΑ"
            Case 12
                FindAdia = "ΑΔΠΣΕΤ"
            Case 13
                FindAdia = "ΑΔΠΑ"
            Case 14
                FindAdia = "ΑΔΦΡΟ"
            Case 15
                FindAdia = "ΑΔΑΠΑΒ"
            Case 16
                FindAdia = "ΑΔΙΥΑ"
            Case 17
                FindAdia = "ΑΔΜΟ"
            Case 18
                FindAdia = "ΑΔΑΙΜ"
            Case 19
                FindAdia = "ΑΔΕΞ"
            Case 20
                FindAdia = "ΑΔΑΑ"
            Case 21
                FindAdia = "ΑΔΜΗ"
            Case 22
                FindAdia = "ΑΔΠΠΜ"
            Case 23
                FindAdia = "ΑΔΠΕ"
            Case 24
                FindAdia = "ΑΔΣΝΠ"
            Case 25
                FindAdia = "ΑΔΝΠ"
            Case 26
                FindAdia = "ΑΔΑΠΕΜ"
            Case 27
                FindAdia = "ΑΔΑΠΣΚ"
            Case 28
                FindAdia = "ΑΔΑΣ"
            Case 29
                FindAdia = "ΑΔΑΜΕΑ"
            Case 30
                FindAdia = "ΑΔΑΝΣΠ"
            Case 31
                FindAdia = "ΑΔΕΡΕ"
        End Select
    End Function

    ''' <summary>
    ''' While MetAd is checked, snaps the range to whole months: the first date moves to day 01 and
    ''' the second to the last day of its month, and message 145 is shown.
    ''' </summary>
    Private Sub MetAd_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MetAd.CheckedChanged
        If MetAd.CheckState = CheckState.Checked Then
            ' The text is assumed to be dd/MM/yyyy, so its last 8 characters are "/MM/yyyy"; a
            ' first date of 17/03/yyyy becomes 01/03/yyyy.
            If Trim(Dats0.Text) <> "" Then Dats0.Text = "01" & VB.Right(Dats0.Text, 8)
            ' GetMaxMonthDay gives the last day for the second date's year and month, and the same
            ' last 8 characters are kept, for example 31/03/yyyy.
            If Trim(Dats1.Text) <> "" Then Dats1.Text = GetMaxMonthDay(Year(Dats1.Text), Month(Dats1.Text)) & VB.Right(Dats1.Text, 8)
            ' The message appears on every call while the box is checked, including each time
            ' Dats_Leave calls this handler.
            Call ErrMess(145, "", "", 0)
        End If
    End Sub

End Class
