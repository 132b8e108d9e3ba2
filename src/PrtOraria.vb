' Prints work schedules for a range of companies, branches and employees, covering at most two
' consecutive months of one year, and runs the form that collects those ranges. Each code field's
' Leave handler looks the code up, shows its name or clears it, and then calls FixAll, which
' enables branch and employee entry only when the from and to company codes are equal. F3 and the
' Find buttons open search forms and set KeyPr, so the Activated handler can later copy the pick
' from Gcode into the focused field. PrtData reads the fields, runs one joined query and sends
' fixed-width lines to an Lbprint form.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Public Class PrtOraria

#Region "Variables"

    ''' <summary>
    ''' Shared by PrtData for two queries in turn: first the optional employee list, then the report
    ''' rows. It is closed after each one, so the same object can be opened again on the next print.
    ''' </summary>
    Private RstRslt As New ADODB.Recordset      'Για απποτελέσματα
    ''' <summary>
    ''' Remembers the last key handled. F3 tells the Activated handler that a search form is
    ''' returning a pick, 0 makes it focus the first company field, and F4 is set after the employee
    ''' pick list opens.
    ''' </summary>
    Private KeyPr As Short
    Private FldCnt As Short                     'Πλήθος πεδίων στη φόρμα

#End Region

    ''' <summary>
    ''' Shows the calendar dialog modally and copies Wdate into the date box of the same index.
    ''' Focus then moves on to the second date after the first, or to the first branch code after
    ''' the second.
    ''' </summary>
    Private Sub Cal_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Cal.Click
        Dim Index As Short = Cal.GetIndex(eventSender)

        Lbcalendar.ShowDialog()
        Hmer(Index).Text = Wdate
        Hmer(Index).Focus()
        If Index = 0 Then
            Hmer(Index + 1).Focus()
        Else
            Ycode(0).Focus()
        End If
    End Sub

    ''' <summary>
    ''' Offers a pick list of employees, but only when both company codes are equal and not blank.
    ''' Otherwise SelStr stays empty and no list opens.
    ''' </summary>
    Private Sub Epilbut_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Epilbut.Click
        Dim newTitle, SelStr, SqlStr As String
        Dim Selid, Selleft As Short
        Dim RstTmp As New ADODB.Recordset

        SelStr = ""
        If Trim(Ccode(0).Text) <> "" And Ccode(0).Text = Ccode(1).Text Then
            newTitle = "Επιλογή Εργαζομένων"
            ' Each row becomes "Eepon Eonoma|". This filter and the Order By match the employee
            ' query in PrtData, so the nth list entry and the nth employee there are the same
            ' person.
            SqlStr = "Select Eepon,Eonoma From Ergaz Where Ccode='" & Replace(Ccode(0).Text, "'", "''") & "' "
            ' With Energ = 1, an employee is kept only if some ErgDates row has a blank Dapol or
            ' one whose yyyyMM prefix is not before Sdate's month. For example, Sdate in month 03
            ' and a Dapol in month 02 of the same year drops that row.
            If Energ = 1 Then SqlStr = SqlStr & " And Exists (Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And (Rtrim(Dapol)='' Or Left(Dapol,6)>='" & Format(Sdate, "yyyyMM") & "')) "
            SqlStr = SqlStr & "Order By Eepon,Ecode"
            RstTmp.Open(SqlStr, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            If RstTmp.RecordCount > 0 Then
                RstTmp.MoveFirst()
                While Not RstTmp.EOF
                    SelStr = SelStr & Trim(RstTmp.Fields(0).Value) & " " & Trim(RstTmp.Fields(1).Value) & "|"
                    RstTmp.MoveNext()
                End While
            End If
            RstTmp.Close()
        End If
        If SelStr <> "" Then
            Lbscroll.MdiParent = Main
            Lbscroll.Show()
            ' Centres the list inside the main window's client area, using half the spare width
            ' for Selid and half the spare height for Selleft.
            Selid = (MainClWid - Lbscroll.Width) / 2
            Selleft = (MainClHei - Lbscroll.Height) / 2
            Lbscroll.InitScroll(Selid, Selleft, newTitle, SelStr, True)
        End If
        ' KeyPr is set to F4 even when no list opened, so the next activation neither copies a
        ' search pick nor moves focus to Ccode(0).
        KeyPr = Keys.F4
        RstTmp = Nothing
    End Sub

    ''' <summary>
    ''' Selects the whole date text on focus or click, so typing replaces it.
    ''' </summary>
    Private Sub Hmer_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Hmer.Enter, Hmer.MouseClick
        Dim Index As Short = Hmer.GetIndex(eventSender)

        Hmer(Index).SelectionStart = 0
        Hmer(Index).SelectionLength = Hmer(Index).MaxLength
    End Sub

    ''' <summary>
    ''' Trimmed text that FixDate rejects is cleared, so a date box holds either text that FixDate
    ''' accepts or nothing. PrtData relies on this before it calls CDate.
    ''' </summary>
    Private Sub Hmer_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Hmer.Leave
        Dim Index As Short = Hmer.GetIndex(eventSender)
        Dim Ct As String

        Ct = Trim(Hmer(Index).Text)
        If Ct <> "" And Not FixDate(Ct) Then Ct = ""
        Hmer(Index).Text = Ct
    End Sub

    ''' <summary>
    ''' CompSel is a shared flag that Load sets to False and closing sets back to True. RstRslt is
    ''' released here.
    ''' </summary>
    Private Sub PrtOraria_FormClosing(ByVal eventSender As Object, ByVal eventArgs As FormClosingEventArgs) Handles Me.FormClosing
        CompSel = True
        RstRslt = Nothing
    End Sub

    Private Sub Exodos()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only the mask field at index 2 gets select-all on entry. Indexes 0 and 1 are the from and to
    ''' codes.
    ''' </summary>
    Private Sub Ccode_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Ccode.Enter
        Dim Index As Short = Ccode.GetIndex(eventSender)

        If Index = 2 Then
            Ccode(2).SelectionStart = 0
            Ccode(2).SelectionLength = Ccode(2).MaxLength
        End If
    End Sub

    ''' <summary>
    ''' For the from and to codes, the code is looked up in Company and its Cepon is shown in the
    ''' matching label, or both are cleared if the code is not found. For the mask, the text is
    ''' padded with '*' to 10 characters, so "AB" becomes "AB********".
    ''' </summary>
    Private Sub Ccode_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Ccode.Leave
        Dim Index As Short = Ccode.GetIndex(eventSender)
        Dim RstTmp As New ADODB.Recordset

        Select Case Index
            Case 0, 1
                If Trim(Ccode(Index).Text) = "" Then
                    Cepon(Index).Text = ""
                    Exit Select
                End If
                RstTmp.Open("Select Cepon From Company Where Ccode='" & Replace(Trim(Ccode(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If RstTmp.RecordCount > 0 Then
                    Cepon(Index).Text = RstTmp.Fields(0).Value
                Else
                    Ccode(Index).Text = ""
                    Cepon(Index).Text = ""
                End If
                RstTmp.Close()
            Case 2
                Ccode(2).Text = Trim(Ccode(2).Text)
                Ccode(2).Text = Ccode(2).Text & New String("*", 10 - Len(Ccode(2).Text))
        End Select
        ' Runs after every exit from a company field, so a change to either code immediately
        ' enables or resets the branch and employee fields.
        FixAll()
        RstTmp = Nothing
    End Sub

    Private Sub Tools_ButtonClick(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Button1.Click, Button2.Click, Button3.Click
        Dim Button As ToolStripItem = eventSender
        ' The button's position in its toolstrip picks the action: positions 0 and 1 both print,
        ' and position 2 closes the form.
        Select Case Button.Owner.Items.IndexOf(Button)
            Case 0, 1 : PrtData()
            Case 2 : Exodos()
        End Select
    End Sub

    Private Sub Ycode_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Ycode.Enter
        Dim Index As Short = Ycode.GetIndex(eventSender)

        If Index = 2 Then
            Ycode(2).SelectionStart = 0
            Ycode(2).SelectionLength = Ycode(2).MaxLength
        End If
    End Sub

    ''' <summary>
    ''' Same as Ccode_Leave, except that a branch is looked up in Ypo under the company in Ccode of
    ''' the same index, and the mask is padded with '*' to 4 characters.
    ''' </summary>
    Private Sub Ycode_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Ycode.Leave
        Dim Index As Short = Ycode.GetIndex(eventSender)
        Dim RstTmp As New ADODB.Recordset

        Select Case Index
            Case 0, 1
                If Trim(Ycode(Index).Text) = "" Then
                    Yaddr(Index).Text = ""
                    Return
                End If
                RstTmp.Open("Select Yaddr From Ypo Where Ccode='" & Replace(Trim(Ccode(Index).Text), "'", "''") & "' And Ycode='" & Replace(Trim(Ycode(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If RstTmp.RecordCount > 0 Then
                    Yaddr(Index).Text = RstTmp.Fields(0).Value
                Else
                    Ycode(Index).Text = ""
                    Yaddr(Index).Text = ""
                End If
                RstTmp.Close()
            Case 2
                Ycode(2).Text = Trim(Ycode(2).Text)
                Ycode(2).Text = Ycode(2).Text & New String("*", 4 - Len(Ycode(2).Text))
        End Select
        FixAll()
        RstTmp = Nothing
    End Sub

    ''' <summary>
    ''' Attached in Load to every control. A click activates the form unless the control's name
    ''' starts with "Find" or it is a Button.
    ''' </summary>
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As EventArgs)
        If Microsoft.VisualBasic.Left(sender.Name, 4) <> "Find" And Not TypeOf (sender) Is Button Then Me.Activate()
    End Sub
    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Activate()
    End Sub

    ''' <summary>
    ''' Walks every control in tab order with GetNextControl, starting from the form itself, until
    ''' it returns Nothing, and hooks each control's Click to ForAll_Click.
    ''' </summary>
    Private Sub PrtOraria_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Me.Load
        Dim pCtls As New List(Of Control)
        Dim lc As Control = Me.GetNextControl(Me, True)
        pCtls.Add(lc)
        Do While Not lc Is Nothing
            lc = Me.GetNextControl(lc, True)
            If Not lc Is Nothing Then
                pCtls.Add(lc)
            End If
        Loop
        For Each ctl As Control In pCtls
            AddHandler ctl.Click, AddressOf ForAll_Click
        Next

        Top = VB6.TwipsToPixelsY(150)
        Left = VB6.TwipsToPixelsX(160)
        KeyPr = 0
        ' KeyPr = 0 makes the first activation focus Ccode(0). ScrStr is cleared so no earlier
        ' employee selection carries into this form.
        CompSel = False
        ScrStr = ""
        Tools.Items(1).Visible = False
        LoadPrtImages(Me, 0, ImgLst, Tools)
        FixColors(Me)
        CountCtrls(Me, FldCnt)
        ' The masks start as all '*'. PrtData then adds no Like filter for them, because it
        ' compares them with strings of 10 and 4 stars.
        Ccode(2).Text = New String("*", Ccode(2).MaxLength)
        Ycode(2).Text = New String("*", Ycode(2).MaxLength)
        ' The default range is the whole month of Sdate, from day 01 to the day returned by
        ' GetMaxMonthDay for that year and month.
        Hmer(0).Text = "01" & "/" & Format(Sdate, "MM/yyyy")
        Hmer(1).Text = GetMaxMonthDay(Year(Sdate), Month(Sdate)) & "/" & Format(Sdate, "MM/yyyy")
        ' A preset company Scomp fills both the from and to codes. Calling Ccode_Leave directly
        ' looks up the names, and its FixAll enables branch and employee entry because the two
        ' codes are then equal.
        If Scomp <> "" Then
            Ccode(0).Text = Scomp
            Ccode_Leave(Ccode(0), New System.EventArgs())
            Ccode(1).Text = Scomp
            Ccode_Leave(Ccode(1), New System.EventArgs())
        End If
        FixAll()
    End Sub

    Private Sub PrtOraria_KeyDown(ByVal eventSender As Object, ByVal eventArgs As KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' KeyData keeps the modifier flags above the low 16 bits, so this division is 0 only when
        ' no Shift, Ctrl or Alt is held. For example, Shift+Enter gives 1 and is ignored.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Shift = 0 Then
            Select Case KeyCode
                ' Enter and Down move to the next field and Up to the previous one through
                ' Lbmodule, using the active control's TabIndex and the field count FldCnt.
                ' Zeroing KeyCode leaves KeyPr at 0 afterwards.
                Case Keys.Return
                    eventArgs.Handled = True
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case Keys.Up
                    eventArgs.Handled = True
                    Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case Keys.Down
                    eventArgs.Handled = True
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case Keys.Escape
                    eventArgs.Handled = True
                    Exodos()
                ' KeyCode stays F3 here, so KeyPr becomes F3 at the end. The search form only
                ' opens for the from and to fields (index 0 or 1), not for the masks.
                Case Keys.F3
                    eventArgs.Handled = True
                    Select Case Mid(ActiveControl.Name, 1, 5)
                        Case "Ccode"
                            If Ccode.GetIndex(ActiveControl) <= 1 Then
                                LbCompSrch.MdiParent = Main
                                LbCompSrch.Show()
                            End If
                        Case "Ycode"
                            If Ycode.GetIndex(ActiveControl) <= 1 Then
                                YpoSrch.MdiParent = Main
                                YpoSrch.Show()
                            End If
                        Case "Ecode"
                            If Ecode.GetIndex(ActiveControl) <= 1 Then
                                ErgSrch.MdiParent = Main
                                ErgSrch.Show()
                            End If
                    End Select
                Case Keys.F10
                    eventArgs.Handled = True
                    PrtData()
                    KeyCode = 0
            End Select
        End If
        KeyPr = KeyCode
    End Sub

    ''' <summary>
    ''' The index is the fifth character of the button's name, so "Find3" gives 3. Pairs 0-1, 2-3
    ''' and 4-5 focus the from or to field of company, branch and employee, and a synthetic F3 then
    ''' opens the matching search form.
    ''' </summary>
    Private Sub Find_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Find.Click
        Dim Index As Short = CShort(Mid(eventSender.name, 5, 1))

        If Index <= 1 Then Ccode(Index).Focus()
        If Index = 2 Or Index = 3 Then Ycode(Index - 2).Focus()
        If Index = 4 Or Index = 5 Then Ecode(Index - 4).Focus()
        PrtOraria_KeyDown(Me, New KeyEventArgs(Keys.F3))
    End Sub

    Private Sub PrtOraria_Activated(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Me.Activated
        If Me.WindowState = FormWindowState.Minimized Then Return
        ' Runs when a search form closes and this form becomes active again. The field that held
        ' focus when F3 was pressed decides which Gcode slot is read.
        If KeyPr = Keys.F3 Then
            Dim Index As Short
            Select Case Mid(ActiveControl.Name, 1, 5)
                Case "Ccode"
                    Index = Ccode.GetIndex(ActiveControl)
                    If Trim(Gcode(0)) <> "" Then
                        Ccode(Index).Text = Trim(Gcode(0))
                        Ccode_Leave(Ccode(Index), New System.EventArgs())
                    End If
                    If Index = 0 Then
                        Ccode(1).Focus()
                    Else
                        Ccode(2).Focus()
                    End If
                Case "Ycode"
                    Index = Ycode.GetIndex(ActiveControl)
                    ' Gcode(5) is read as a 10-character company code followed by a 4-character
                    ' branch code in positions 11-14. The pick is used only if its company matches
                    ' Ccode(0).
                    If Trim(Microsoft.VisualBasic.Left(Gcode(5), 10)) = Trim(Ccode(0).Text) Then
                        Ycode(Index).Text = Trim(Mid(Gcode(5), 11, 4))
                        Ycode_Leave(Ycode(Index), New System.EventArgs())
                        If Index = 0 Then
                            Ycode(1).Focus()
                        Else
                            Ycode(2).Focus()
                        End If
                    End If
                Case "Ecode"
                    Index = Ecode.GetIndex(ActiveControl)
                    ' Gcode(11) is read as a 10-character company code followed by a 10-character
                    ' employee code in positions 11-20, again only if its company matches
                    ' Ccode(0).
                    If Trim(Microsoft.VisualBasic.Left(Gcode(11), 10)) = Trim(Ccode(0).Text) Then
                        Ecode(Index).Text = Trim(Mid(Gcode(11), 11, 10))
                        Ecode_Leave(Ecode(Index), New System.EventArgs())
                        If Index = 0 Then
                            Ecode(1).Focus()
                        Else
                            Ecode(2).Focus()
                        End If
                    End If
            End Select
            KeyPr = -1 ' The pick is taken once, not again at a later activation.
        End If
        If KeyPr = 0 Then Ccode(0).Focus()
    End Sub

    ''' <summary>
    ''' Branch and employee fields and their Find buttons 2 to 5 are enabled only when the from and
    ''' to company codes are equal and not blank. When the codes differ, those fields are cleared
    ''' and their masks reset to all '*'.
    ''' </summary>
    Private Sub FixAll()

        Ycode(0).Enabled = Ccode(0).Text = Ccode(1).Text And Trim(Ccode(0).Text) <> ""
        Ycode(1).Enabled = Ycode(0).Enabled
        Ycode(2).Enabled = Ycode(0).Enabled
        Ecode(0).Enabled = Ycode(0).Enabled
        Ecode(1).Enabled = Ycode(0).Enabled
        Ecode(2).Enabled = Ycode(0).Enabled
        Find(2).Enabled = Ycode(0).Enabled
        Find(3).Enabled = Ycode(0).Enabled
        Find(4).Enabled = Ycode(0).Enabled
        Find(5).Enabled = Ycode(0).Enabled
        If Ccode(0).Text <> Ccode(1).Text Then
            Ycode(0).Text = "" : Ycode(1).Text = "" : Ycode(2).Text = New String("*", Ycode(2).MaxLength)
            Yaddr(0).Text = "" : Yaddr(1).Text = ""
            Ecode(0).Text = "" : Ecode(1).Text = "" : Ecode(2).Text = New String("*", Ecode(2).MaxLength)
            Eepon(0).Text = "" : Eepon(1).Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Prints one block per company and branch. Under each employee, the days marked as working are
    ''' printed four to a line, each day with four 5-character time slices.
    ''' </summary>
    Private Sub PrtData()
        Dim newprint As New Lbprint
        Dim SqlStr As String
        Dim TmpCcode, TmpLcode, TmpCrit As String
        Dim TmpYpo, TmpLypo, TmpYcrit As String
        Dim TmpEcode, TmpLecode, TmpEcrit As String
        Dim OldComp, OldErg, OldDepart As String
        Dim Dates(3) As Date, CurDate As Date
        Dim IsErg As String
        Dim DayHmer As Byte
        Dim LinPag As Byte
        Dim Tmp1Date, Tmp2Date As String
        Dim StrHour As String
        Dim Hour1 As String

        KeyPr = 0
        ' Only these copies go through FixOria (widths 10, 10 and 4) and into the range and mask
        ' filters. The employee-list query below still reads Ccode(0) directly.
        TmpCcode = Ccode(0).Text : TmpLcode = Ccode(1).Text : TmpCrit = Ccode(2).Text
        TmpYpo = Ycode(0).Text : TmpLypo = Ycode(1).Text : TmpYcrit = Ycode(2).Text
        TmpEcode = Ecode(0).Text : TmpLecode = Ecode(1).Text : TmpEcrit = Ecode(2).Text
        FixOria(TmpCcode, TmpLcode, TmpCrit, 10)
        FixOria(TmpEcode, TmpLecode, TmpEcrit, 10)
        FixOria(TmpYpo, TmpLypo, TmpYcrit, 4)
        If Trim(Hmer(0).Text) = "" Or Trim(Hmer(1).Text) = "" Then ErrMess(11, "", "", 0) : Return
        Dates(0) = CDate(Hmer(0).Text) : Dates(1) = CDate(Hmer(1).Text)
        ' Both dates must fall in the same year, with months at most one apart. For example,
        ' months 01 and 03 differ by 2 and are rejected with message 11.
        If Math.Abs(Month(Dates(0)) - Month(Dates(1))) > 1 Or Year(Dates(0)) <> Year(Dates(1)) Then
            ErrMess(11, "", "", 0) : Return
        End If
        ' ScrStr is read as one character per employee, in the same order as Epilbut_Click's list.
        ' A "1" at position n adds the nth employee's quoted code to IsErg, which then replaces
        ' the employee range.
        If ScrStr <> "" Then
            IsErg = ""
            SqlStr = "Select Ecode From Ergaz Where Ccode='" & Replace(Ccode(0).Text, "'", "''") & "'"
            If Energ = 1 Then SqlStr = SqlStr & " And Exists (Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And (Rtrim(Dapol)='' Or Left(Dapol,6)>='" & Format(Sdate, "yyyyMM") & "')) "
            SqlStr = SqlStr & "Order By Eepon,Ecode"
            RstRslt.Open(SqlStr, MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If RstRslt.RecordCount > 0 Then
                RstRslt.MoveFirst()
                Dim cind As Integer = 0
                Do While Not RstRslt.EOF
                    cind = cind + 1
                    If Mid(ScrStr, cind, 1) = "1" Or ScrStr = "" Then
                        IsErg = IsErg & "'" & Replace(Trim(RstRslt.Fields(0).Value), "'", "''") & "',"
                    End If
                    RstRslt.MoveNext()
                Loop
            End If
            RstRslt.Close()
            If IsErg <> "" Then IsErg = Microsoft.VisualBasic.Left(IsErg, Len(IsErg) - 1)
        End If
        ' The selected columns after KinsHmer.* are, from the end: Cepon at Count-1, Eonoma at
        ' Count-2, Eepon at Count-3, Yaddr at Count-4 and Kypo at Count-5. The loop below reaches
        ' them by these offsets.
        SqlStr = "Select KinsHmer.*,Kins.Kypo,Ypo.Yaddr,Ergaz.Eepon,Ergaz.Eonoma,Cepon From (((KinsHmer Inner Join Kins On KinsHmer.Ccode=Kins.Ccode And KinsHmer.Ecode=Kins.Ecode And KinsHmer.Xetos=Kins.Ketos And Kinshmer.Xmonth=Kins.Kmonth) Inner Join Ypo On Ypo.Ccode=Kins.Ccode And Ypo.Ycode=Kins.Kypo) Inner Join Ergaz On Kins.Ccode=Ergaz.Ccode And Ergaz.Ecode=Kins.Ecode) Inner Join Company On Company.Ccode=Kins.Ccode " & _
                "Where KinsHmer.Xetos=" & Year(Dates(0)) & " And (KinsHmer.Xmonth=" & Month(Dates(0)) & " Or KinsHmer.Xmonth=" & Month(Dates(1)) & ") " & _
                "And KinsHmer.Ccode>='" & Replace(Trim(TmpCcode), "'", "''") & "' And KinsHmer.Ccode<='" & Replace(Trim(TmpLcode), "'", "''") & "' " & _
                "And Kins.Kypo>='" & Replace(Trim(TmpYpo), "'", "''") & "' And Kins.Kypo<='" & Replace(Trim(TmpLypo), "'", "''") & "' " & _
                "And Kins.Kapod=0"
        If Trim(IsErg) <> "" Then
            SqlStr = SqlStr & " And Kins.Ecode In (" & IsErg & ")"
        Else
            SqlStr = SqlStr & " And Kins.Ecode>='" & Replace(Trim(TmpEcode), "'", "''") & "' And Kins.Ecode<='" & Replace(Trim(TmpLecode), "'", "''") & "'"
        End If
        ' A mask that is still all '*' adds no Like filter. Any other mask is passed to SQL Like
        ' as typed, after padding and FixOria.
        If TmpCrit <> New String("*", 10) Then SqlStr = SqlStr & " And KinsHmer.Ccode Like '" & Replace(Trim(TmpCrit), "'", "''") & "'"
        If TmpEcrit <> New String("*", 10) Then SqlStr = SqlStr & " And KinsHmer.Ecode Like '" & Replace(Trim(TmpEcrit), "'", "''") & "'"
        If TmpYcrit <> New String("*", 4) Then SqlStr = SqlStr & " And Kins.Kypo Like '" & Replace(Trim(TmpYcrit), "'", "''") & "'"
        ' Sorting by company, employee and month puts an employee's two month rows next to each
        ' other, so the OldErg check prints the name only once.
        SqlStr = SqlStr & " Order By KinsHmer.Ccode,KinsHmer.Ecode,KinsHmer.Xmonth"
        RstRslt.Open(SqlStr, MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RstRslt.RecordCount > 0 Then
            newprint.MdiParent = Main
            newprint.Show()
            newprint.InitTitles("LbCompDt", "Εταιρεία")
            RstRslt.MoveFirst()
            OldComp = ""
            OldDepart = ""
            OldErg = ""
            Do While Not RstRslt.EOF
                ' A new header starts whenever the company or the branch (Kypo) changes. Every
                ' header except the first is preceded by a blank separator line.
                If OldComp <> RstRslt.Fields(0).Value Or OldDepart <> RstRslt.Fields(RstRslt.Fields.Count - 5).Value Then
                    If OldComp <> "" Then
                        newprint.PutLine(New String(" ", 190) & "1^   ", "")
                    End If
                    ' The header holds Cepon padded to 41 columns and Yaddr padded to 31, then 118
                    ' spaces, making the same 190 columns used by every line before its
                    ' 5-character trailer.
                    newprint.PutLine(RstRslt.Fields(RstRslt.Fields.Count - 1).Value & New String(" ", 41 - Len(RstRslt.Fields(RstRslt.Fields.Count - 1).Value)) & _
                                    RstRslt.Fields(RstRslt.Fields.Count - 4).Value & New String(" ", 31 - Len(RstRslt.Fields(RstRslt.Fields.Count - 4).Value)) & New String(" ", 118) & _
                                    "1^   ", "")
                    OldComp = RstRslt.Fields(0).Value
                    OldDepart = RstRslt.Fields(RstRslt.Fields.Count - 5).Value
                End If
                StrHour = ""
                LinPag = 0
                Dates(2) = Dates(0)
                Dates(3) = Dates(1)
                ' LoadOneDates returns the employee's own start and end dates as yyyyMMdd text.
                ' They are turned into day/month/year text and narrow the window in Dates(2) and
                ' Dates(3). An empty value keeps the user's bound.
                LoadOneDates(RstRslt.Fields(0).Value, RstRslt.Fields(1).Value, RstRslt.Fields(2).Value, RstRslt.Fields(3).Value, Tmp1Date, Tmp2Date, Hour1)
                If Tmp1Date <> "" Then Dates(2) = CDate(Mid(Tmp1Date, 7, 2) & "/" & Mid(Tmp1Date, 5, 2) & "/" & Mid(Tmp1Date, 1, 4))
                If Tmp2Date <> "" Then Dates(3) = CDate(Mid(Tmp2Date, 7, 2) & "/" & Mid(Tmp2Date, 5, 2) & "/" & Mid(Tmp2Date, 1, 4))
                ' CurDate starts at day 1 of the row's month; the month is padded to two digits,
                ' so month 3 gives "01/03/" and then the year.
                CurDate = CDate("01/" & New String("0", 2 - Len(CStr(RstRslt.Fields(3).Value))) & CStr(RstRslt.Fields(3).Value) & "/" & CStr(RstRslt.Fields(2).Value))
                DayHmer = 0
                Do
                    If CurDate >= Dates(0) And CurDate <= Dates(1) And _
                       CurDate >= Dates(2) And CurDate <= Dates(3) Then
                        ' Four day entries fit on one line. A full line is flushed, and the next
                        ' one starts with 41 blanks so the days stay aligned under the schedule
                        ' column.
                        If LinPag = 4 Then
                            StrHour = StrHour & New String(" ", 190 - Len(StrHour))
                            newprint.PutLine(StrHour & "2    ", "")
                            StrHour = New String(" ", 41)
                            LinPag = 0
                        End If
                        ' Fields(4) is read as two flag strings of 31 characters each: position d
                        ' must be "1" and position d+31 must be "0" for the day to be printed.
                        If Mid(RstRslt.Fields(4).Value, DayHmer + 1, 1) = "1" And Mid(RstRslt.Fields(4).Value, DayHmer + 32, 1) = "0" Then
                            If OldErg = "" Or OldErg <> Trim(RstRslt.Fields(1).Value) Then StrHour = Trim(RstRslt.Fields(RstRslt.Fields.Count - 3).Value) & " " & Trim(RstRslt.Fields(RstRslt.Fields.Count - 2).Value) & New String(" ", 41 - Len(Trim(RstRslt.Fields(RstRslt.Fields.Count - 3).Value) & " " & Trim(RstRslt.Fields(RstRslt.Fields.Count - 2).Value)))
                            If StrHour = "" Then StrHour = New String(" ", 41)
                            OldErg = Trim(RstRslt.Fields(1).Value)
                            ' Each entry is the 3-letter day name, day/month, and four 5-character
                            ' slices from Fields 5 to 8. For example, the third day of the month
                            ' (DayHmer 2) reads characters 11-15 of each field.
                            StrHour = StrHour & Microsoft.VisualBasic.Left(Hmera(CurDate), 3) & " " & IIf(Microsoft.VisualBasic.Day(CurDate) <= 9, "0" & Microsoft.VisualBasic.Day(CurDate), CStr(Microsoft.VisualBasic.Day(CurDate))) & "/" & Month(CurDate) & " " & Mid(RstRslt.Fields(5).Value, DayHmer * 5 + 1, 5) & " " & Mid(RstRslt.Fields(6).Value, DayHmer * 5 + 1, 5) & " " & Mid(RstRslt.Fields(7).Value, DayHmer * 5 + 1, 5) & " " & Mid(RstRslt.Fields(8).Value, DayHmer * 5 + 1, 5) & " "
                            LinPag = LinPag + 1
                        End If
                    End If
                    CurDate = DateAdd(DateInterval.Day, 1, CurDate)
                    ' The walk stops once the date rolls into the next month, or after 31 days, so
                    ' short months never index past their last day.
                    If Month(CurDate) <> RstRslt.Fields(3).Value Then Exit Do
                    DayHmer = DayHmer + 1
                Loop Until DayHmer = 31
                ' The last, partial line is padded to 190 columns and always printed, even when
                ' blank because no day qualified.
                StrHour = StrHour & New String(" ", 190 - Len(StrHour))
                newprint.PutLine(StrHour & "2^   ", "")
                RstRslt.MoveNext()
            Loop
            newprint.FixTitles("Εκτύπωση Ωραρίων Από " & Hmer(0).Text & " Eως " & Hmer(1).Text, 0, False)

            newprint.FixTitles("Εταιρία                                 |Υποκατάστημα                  |", 1, True)
            newprint.FixTitles("Εργαζόμενος                             |Ωράριο Εργασίας                                                                                                                           |", 2, True)
            newprint.Initprint(180, 3, 0, 0, True, True, False, "", "Sample Company", "")
            newprint.PictPages()
        Else
            ErrMess(18, "", "", 0)
        End If
        ' Reached whether or not rows were found. ScrStr is then cleared, so the next print uses
        ' the typed employee range unless a new selection is made.
        RstRslt.Close()
        ScrStr = ""
    End Sub

    Private Sub Ecode_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Ecode.Enter
        Dim Index As Short = Ecode.GetIndex(eventSender)

        If Index = 2 Then
            Ecode(2).SelectionStart = 0
            Ecode(2).SelectionLength = Ecode(2).MaxLength
        End If
    End Sub

    ''' <summary>
    ''' Same as Ccode_Leave, but the employee is looked up in Ergaz under the company code of the
    ''' same index, and the label shows "Eepon Eonoma". The mask is padded with '*' to 10
    ''' characters.
    ''' </summary>
    Private Sub Ecode_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Ecode.Leave
        Dim Index As Short = Ecode.GetIndex(eventSender)
        Dim RstTmp As New ADODB.Recordset

        Select Case Index
            Case 0, 1
                If Trim(Ecode(Index).Text) = "" Then
                    Eepon(Index).Text = ""
                    Return
                End If
                RstTmp.Open("Select Eepon,Eonoma From Ergaz Where Ccode='" & Replace(Trim(Ccode(Index).Text), "'", "''") & "' And Ecode='" & Replace(Trim(Ecode(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If RstTmp.RecordCount > 0 Then
                    Eepon(Index).Text = Trim(RstTmp.Fields(0).Value) & " " & Trim(RstTmp.Fields(1).Value)
                Else
                    Ecode(Index).Text = ""
                    Eepon(Index).Text = ""
                End If
                RstTmp.Close()
            Case 2
                Ecode(2).Text = Trim(Ecode(2).Text)
                Ecode(2).Text = Ecode(2).Text & New String("*", 10 - Len(Ecode(2).Text))
        End Select
        FixAll()
        RstTmp = Nothing
    End Sub
End Class
