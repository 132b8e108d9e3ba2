Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class EnhmTm
    ''' <summary>
    ''' Employees of the current section, filled from index 0 and cleared before each section;
    ''' entries with an empty Ergaz are skipped.
    ''' </summary>
    Private Kyl(499) As KylData
    ''' <summary>
    ''' In EnhmAuto, one schedule string per group index 0 to 4, holding one shift letter per day of
    ''' the month.
    ''' </summary>
    Private Bprg(4) As String
    ''' <summary>
    ''' Per shift 0 to 4, in tenths of an hour: (0) time before 22:00, or the whole shift if it
    ''' touches neither 22:00–24:00 nor 00:00–06:00; (1) time after 06:00 in shifts that touch
    ''' 00:00–06:00; (2) the whole length.
    ''' </summary>
    Private Ohour(4, 2) As Short
    ''' <summary>
    ''' Per shift, in tenths of an hour: (0) time between 22:00 and midnight, (1) time between 00:00
    ''' and 06:00.
    ''' </summary>
    Private Onyxt(4, 1) As Short
    ''' <summary>
    ''' First and last day of the chosen month, set by EnhmMis and read by FixHours and the Kyliom
    ''' queries.
    ''' </summary>
    Private Dats(1) As Date
    ''' <summary>
    ''' Days with a shift in each schedule slot, as counted by FixHours.
    ''' </summary>
    Private Sdays(4) As Short
    ''' <summary>
    ''' Per slot, in tenths: (0) total length; (1) 22:00–06:00 time on ordinary days; (2) Ohour time
    ''' on Sundays and GlComp.Cargies dates; (3) 22:00–06:00 time on those days; (4) time above the
    ''' daily limit.
    ''' </summary>
    Private Syper(4, 4) As Short
    Private RstRslt As New ADODB.Recordset
    ''' <summary>
    ''' Last key seen by KeyDown; handled Enter, Up, Down and F10 leave it 0.
    ''' </summary>
    Private KeyPr As Short
    Private FldCnt, I As Short
    Private Structure KylData
        Dim Ergaz As String
        Dim EbardNo As Byte
        Dim Eprg As String
    End Structure

    Private Function SqlTxt(ByVal Txt As Object) As String
        ' Nothing and DBNull become an empty string, and each single quote is doubled so values
        ' can be placed inside quoted SQL literals.
        If Txt Is Nothing OrElse IsDBNull(Txt) Then Return ""
        Return CStr(Txt).Replace("'", "''")
    End Function

    Private Sub Ecode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ecode.Enter
        Dim Index As Short = Ecode.GetIndex(eventSender)
        ' Only the mask field selects its whole text on entry, so typing replaces the default
        ' asterisks.
        If Index = 2 Then
            Ecode(2).SelectionStart = 0
            Ecode(2).SelectionLength = Ecode(2).MaxLength
        End If
    End Sub
    Private Sub Ecode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ecode.Leave
        Dim Index As Short = Ecode.GetIndex(eventSender)
        Dim Rst As New ADODB.Recordset
        Select Case Index
            Case 0, 1
                ' An empty code clears the shown name and skips the lookup.
                If Trim(Ecode(Index).Text) = "" Then Eepon(Index).Text = "" : Exit Sub
                Rst.Open("Select Eepon,Eonoma From Ergaz Where " & "Ccode='" & SqlTxt(Trim(Ccode.Text)) & "' And Ecode='" & SqlTxt(Trim(Ecode(Index).Text)) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                ' A code that is not found for the current company is cleared along with its name,
                ' so an invalid code is never left in the field.
                If Rst.RecordCount > 0 Then Eepon(Index).Text = Trim(Rst.Fields(0).Value) & " " & Trim(Rst.Fields(1).Value) Else Ecode(Index).Text = "" : Eepon(Index).Text = ""
                Rst.Close() : Rst = Nothing
            Case 2
                Ecode(2).Text = Trim(Ecode(2).Text)
                ' Pads the mask to 10 characters: "12" becomes "12********". An untouched field
                ' stays all asterisks, which EnhmMis treats as no filter.
                Ecode(2).Text = Ecode(2).Text & New String("*", 10 - Len(Ecode(2).Text))
        End Select
    End Sub

    Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
        Mon.SelectionStart = 0 : Mon.SelectionLength = Mon.MaxLength
    End Sub
    Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
        FixNumTxt(Mon, 0, False)
    End Sub
    Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
        Etos.SelectionStart = 0 : Etos.SelectionLength = Etos.MaxLength
    End Sub
    Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
        ' A year of fewer than four characters is replaced by the year of Sdate.
        FixNumTxt(Etos, 0, False) : If Len(Trim(Etos.Text)) < 4 Then Etos.Text = Year(Sdate)
    End Sub
    Private Sub TmCod_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TmCod.Leave
        Dim Index As Short = TmCod.GetIndex(eventSender)
        Dim Rst As New ADODB.Recordset
        Select Case Index
            Case 0, 1
                If Trim(TmCod(Index).Text) = "" Then TmPer(Index).Text = "" : Exit Sub
                Rst.Open("Select TmPer From Tmima Where " & "Ccode='" & SqlTxt(Trim(Ccode.Text)) & "' And TmCod='" & SqlTxt(Trim(TmCod(Index).Text)) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If Rst.RecordCount > 0 Then TmPer(Index).Text = Rst.Fields(0).Value Else TmCod(Index).Text = "" : TmPer(Index).Text = ""
                Rst.Close() : Rst = Nothing
            Case 2
                ' Section masks are padded to 4 characters the same way as employee masks.
                TmCod(2).Text = Trim(TmCod(2).Text) : TmCod(2).Text = TmCod(2).Text & New String("*", 4 - Len(TmCod(2).Text))
        End Select
    End Sub
    Private Sub Exodos()
        RstRslt = Nothing : Close()
    End Sub
    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        ' The index is the fifth character of the button name. For example, "Find3" gives 3, which
        ' focuses Ecode(1).
        Dim Index As Short = CShort(Mid(CStr(eventSender.name), 5, 1))
        If Index <= 1 Then TmCod(Index).Focus()
        If Index = 2 Or Index = 3 Then Ecode(Index - 2).Focus()
        ' Sends a synthetic F3 so the search form opens for the field that was just focused.
        EnhmTm_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
    End Sub
    Private Sub EnhmTm_Activated(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Activated
        If WindowState = FormWindowState.Minimized Then Exit Sub
        ' When the form comes back after an F3 search, the choice is read into the field that is
        ' still active.
        If (KeyPr = System.Windows.Forms.Keys.F3) Then
            Dim Index As Short
            Select Case Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5)
                Case "TmCod"
                    Index = TmCod.GetIndex(Me.ActiveControl)
                    ' Characters 11 to 14 of Gcode(24) are taken as the section code. TmCod_Leave
                    ' then checks the code and fills in the name.
                    If Trim(Gcode(24)) <> "" Then TmCod(Index).Text = Trim(Mid(Gcode(24), 11, 4))
                    TmCod_Leave(TmCod(Index), New System.EventArgs())
                    If Index = 0 Then TmCod(1).Focus() Else TmCod(2).Focus()
                Case "Ecode"
                    Index = Ecode.GetIndex(Me.ActiveControl)
                    ' A chosen employee is used only when the first 10 characters of Gcode(11)
                    ' match the current company code.
                    If Trim(Microsoft.VisualBasic.Left(Gcode(11), 10)) = Trim(Ccode.Text) Then
                        Ecode(Index).Text = Trim(Mid(Gcode(11), 11, 10))
                        Ecode_Leave(Ecode(Index), New System.EventArgs())
                        If Index = 0 Then Ecode(1).Focus() Else Ecode(2).Focus()
                    End If
            End Select
        End If
        If (KeyPr = 0) Then TmCod(0).Focus()
    End Sub
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Clicking any control other than a button activates the form, which runs the Activated
        ' logic.
        If Microsoft.VisualBasic.Left(CStr(sender.Name), 4) <> "Find" And Not TypeOf sender Is System.Windows.Forms.Button Then Me.Activate()
    End Sub
    Private Sub Frm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Click
        Me.Activate()
    End Sub
    Private Sub EnhmTm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim gc As Control
        Dim oControls As New System.Collections.Generic.List(Of Control)
        ' Walks the whole tab order through GetNextControl to collect every control, including
        ' nested ones, for the click handler.
        gc = GetNextControl(Me, True)
        oControls.Add(gc)
        While Not gc Is Nothing
            gc = GetNextControl(gc, True)
            If Not gc Is Nothing Then oControls.Add(gc)
        End While
        For Each c As Control In oControls
            AddHandler c.Click, AddressOf ForAll_Click
        Next
        Top = VB6.TwipsToPixelsY(150)
        Left = VB6.TwipsToPixelsX(160)
        ' KeyPr 0 makes the first Activated move focus to TmCod(0).
        KeyPr = 0 : FixColors(Me) : CountCtrls(Me, FldCnt)
        Etos.Text = Year(Sdate) : Mon.Text = Month(Sdate)
        TmCod(2).Text = New String("*", 4)
        Ecode(2).Text = New String("*", 10)
        If Scomp <> "" Then Ccode.Text = Scomp : LoadFrmComp(Me, Ccode.Text, Cepon.Text)
    End Sub
    Private Sub EnhmTm_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' The bits above the key code are the modifiers, so keys act only when Shift, Ctrl and Alt
        ' are all up.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Enter
                    eventArgs.Handled = True : Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True) : KeyCode = 0
                Case System.Windows.Forms.Keys.Up
                    eventArgs.Handled = True : Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True) : KeyCode = 0
                Case System.Windows.Forms.Keys.Down
                    eventArgs.Handled = True : Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True) : KeyCode = 0
                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True : Exodos()
                Case System.Windows.Forms.Keys.F3
                    eventArgs.Handled = True
                    If Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5) = "TmCod" Then
                        If TmCod.GetIndex(Me.ActiveControl) <= 1 Then TmimaSrch.MdiParent = Main : TmimaSrch.Show()
                    End If
                    If Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5) = "Ecode" Then
                        If Ecode.GetIndex(Me.ActiveControl) <= 1 Then ErgSrch.MdiParent = Main : ErgSrch.Show()
                    End If
                Case System.Windows.Forms.Keys.F10
                    eventArgs.Handled = True : EnhmMis() : KeyCode = 0
            End Select
        End If
        ' Escape and F3 keep their codes here, which is how Activated knows a search was opened.
        KeyPr = KeyCode
    End Sub
    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click
        ' The sender's position among its owner's items picks the action: 0 runs the calculation
        ' and 1 closes the form.
        Select Case eventSender.Owner.Items.IndexOf(eventSender)
            Case 0 : EnhmMis()
            Case 1 : Exodos()
        End Select
    End Sub

    Private Sub EnhmMis()
        Dim J As Short
        Dim TmOria(2), Ergz(2) As String
        Dim MSltype As Boolean
        ' Any runtime error jumps to Errs and shows its number and text. Telos always closes
        ' RstRslt and resets the progress bar.
        On Error GoTo Errs : Probar.Value = 0 : Probar.Minimum = 0 : Probar.Maximum = 1
        MSltype = False
        TmOria(0) = TmCod(0).Text : TmOria(1) = TmCod(1).Text : TmOria(2) = TmCod(2).Text : FixOria(TmOria(0), TmOria(1), TmOria(2), 4)
        Ergz(0) = Ecode(0).Text : Ergz(1) = Ecode(1).Text : Ergz(2) = Ecode(2).Text : FixOria(Ergz(0), Ergz(1), Ergz(2), 10)
        ' Builds the first and last day of the month in day/month/year order, with GetMaxMonthDay
        ' supplying the last day.
        Dats(0) = CDate("1/" & Trim(Mon.Text) & "/" & Etos.Text)
        Dats(1) = CDate(GetMaxMonthDay(Val(Etos.Text), Val(Mon.Text)) & "/" & Trim(Mon.Text) & "/" & Etos.Text)
        ' Only sections with TmEnhm=1 and TmEnerg=1 inside the code range are processed. The Like
        ' clause is added only when the mask after FixOria is not all asterisks.
        Dim Exp As String = "Select * From Tmima Where TmEnhm=1 And TmEnerg=1 And " & "Ccode='" & SqlTxt(Trim(Ccode.Text)) & "' And TmCod>='" & SqlTxt(TmOria(0)) & "' And TmCod<='" & SqlTxt(TmOria(1)) & "'"
        If TmOria(2) <> New String("*", 4) Then Exp = Exp & " And TmCod Like '" & SqlTxt(Trim(TmOria(2))) & "'"
        RstRslt.Open(Exp, MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RstRslt.RecordCount > 0 Then
            Probar.Maximum = RstRslt.RecordCount : RstRslt.MoveFirst()
            Do
                FixOraria()
                ' Field 17 equal to 1 takes the group schedule path (EnhmAuto). Any other value
                ' reads one schedule per employee (EnhmXeir).
                If RstRslt.Fields(17).Value = 1 Then EnhmAuto(MSltype, J, Ergz) Else EnhmXeir(MSltype, J, Ergz)
                RstRslt.MoveNext() : Probar.Value = Probar.Value + 1
            Loop Until RstRslt.EOF
            ' MSltype is set only when some section found schedule data, and it selects the
            ' message code. No matching section gives the same message as no schedule.
            If MSltype Then ErrMess(27, "", "", 0) Else ErrMess(18, "", "", 0)
        Else
            ErrMess(18, "", "", 0)
        End If
        GoTo Telos
Errs:
        MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
Telos:
        If RstRslt.State <> ADODB.ObjectStateEnum.adStateClosed Then RstRslt.Close()
        Probar.Value = 0
        On Error GoTo 0
    End Sub
    Private Sub FixOraria()
        ' Resets all five shifts so a blank shift in this section keeps no time from the previous
        ' section.
        For I = 0 To 4 : Ohour(I, 0) = 0 : Ohour(I, 1) = 0 : Ohour(I, 2) = 0 : Onyxt(I, 0) = 0 : Onyxt(I, 1) = 0 : Next
        For I = 0 To 4
            ' Fields 7–11 hold start times and fields 12–16 hold end times, read as hours at
            ' characters 1–2 and minutes at 4–5. A shift is skipped unless both are set.
            If Trim(CStr(RstRslt.Fields(I + 7).Value)) <> "" And Trim(CStr(RstRslt.Fields(I + 12).Value)) <> "" Then
                Dim HrAp, Hr1, Mins1, Mins2 As Byte, BlForth As Boolean = False
                HrAp = CByte(Val(Mid(RstRslt.Fields(I + 7).Value, 1, 2))) : Mins1 = CByte(Val(Mid(RstRslt.Fields(I + 7).Value, 4, 2)))
                Hr1 = CByte(Val(Mid(RstRslt.Fields(I + 12).Value, 1, 2))) : Mins2 = CByte(Val(Mid(RstRslt.Fields(I + 12).Value, 4, 2)))
                ' An end hour before the start hour means the shift ends the next day. For
                ' example, 22:00–06:00 gives Hr1 = 30.
                If HrAp > Hr1 Then Hr1 = Hr1 + 24
                ' Shift 14:00–22:30 comes through here: Ohour(,0) gets (22−14)×10 = 80 and
                ' Onyxt(,0) gets 0 + 30/60×10 = 5, while Ohour(,2) later gets 85.
                If Hr1 >= 22 Then
                    If Hr1 < 24 Then
                        If HrAp >= 22 Then Onyxt(I, 0) = Onyxt(I, 0) + (CByte(Hr1 - HrAp) - Mins1 / 60) * 10 Else Onyxt(I, 0) = Onyxt(I, 0) + CShort((Hr1 - 22) * 10) : Ohour(I, 0) = Ohour(I, 0) + CShort((22 - HrAp) * 10)
                        Onyxt(I, 0) = Onyxt(I, 0) + Mins2 / 60 * 10
                    Else
                        If HrAp >= 22 Then Onyxt(I, 0) = Onyxt(I, 0) + (24 - HrAp - Mins1 / 60) * 10 Else Onyxt(I, 0) = Onyxt(I, 0) + 20 : Ohour(I, 0) = Ohour(I, 0) + CShort((22 - HrAp) * 10)
                        If Hr1 = 24 Then Onyxt(I, 0) = Onyxt(I, 0) + Mins2 / 60 * 10
                    End If
                    BlForth = True
                End If
                ' Shift 22:00–06:00: the branch above gave Onyxt(,0) = 20, and here Hr1 = 30 adds
                ' 60 to Onyxt(,1) and 0 to Ohour(,1), so the total is 80.
                If Hr1 > 24 Then
                    If Hr1 < 30 Then Onyxt(I, 1) = Onyxt(I, 1) + (Hr1 - 24 + Mins2 / 60) * 10 Else Onyxt(I, 1) = Onyxt(I, 1) + 60 : Ohour(I, 1) = Ohour(I, 1) + (Hr1 - 30) * 10 + Mins2 / 60 * 10
                    BlForth = True
                End If
                ' Shift 04:00–12:00: Onyxt(,1) gets (6−4)×10 = 20 and Ohour(,1) gets (12−6)×10 =
                ' 60; Ohour(,0) stays 0 because BlForth is set.
                If HrAp < 6 Then
                    If Hr1 >= 6 Then Onyxt(I, 1) = Onyxt(I, 1) + CShort((6 - HrAp) * 10) : Ohour(I, 1) = Ohour(I, 1) + (Hr1 - 6) * 10 + Mins2 / 60 * 10 Else Onyxt(I, 1) = Onyxt(I, 1) + (CByte(Hr1 - HrAp) + Mins2 / 60) * 10
                    If Onyxt(I, 1) > 0 Then Onyxt(I, 1) = Onyxt(I, 1) - (Mins1 / 60) * 10
                    BlForth = True
                End If
                ' Only shifts that touch neither 22:00–24:00 nor 00:00–06:00 count wholly in
                ' Ohour(,0). For example, 08:00–16:00 gives 80.
                If Not BlForth Then Ohour(I, 0) = Ohour(I, 0) + (CByte(Hr1 - HrAp) + (CShort(Mins2) - Mins1) / 60) * 10
                Ohour(I, 2) = Ohour(I, 2) + (CByte(Hr1 - HrAp) + (CShort(Mins2) - Mins1) / 60) * 10
            End If
        Next
    End Sub
    Private Sub EnhmAuto(ByRef OneFnd As Boolean, ByRef ErgNo As Short, ByRef E() As String)
        Dim Rst1, Rst2 As New ADODB.Recordset
        ' Clears all employees and the five group strings so nothing carries over from the
        ' previous section.
        For I = 0 To 499
            If I <= 4 Then Bprg(I) = ""
            Kyl(I).Ergaz = "" : Kyl(I).EbardNo = 0 : Kyl(I).Eprg = ""
        Next
        ' TmBardNo is read into EbardNo and later indexes Bprg and Sdays, so it must be 0 to 4.
        Dim Exp As String = "Select Ecode,TmBardNo From TmimaDet Where Ccode='" & SqlTxt(Ccode.Text) & "' And TmCod='" & SqlTxt(RstRslt.Fields(1).Value) & "' And Ecode>='" & SqlTxt(Trim(E(0))) & "' And Ecode<='" & SqlTxt(Trim(E(1))) & "'"
        If E(2) <> New String("*", 10) Then Exp = Exp & " And Ecode Like '" & SqlTxt(Trim(E(2))) & "'"
        Exp = Exp & " Order By Ccode,TmCod,TmBardNo"
        Rst1.Open(Exp, MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If Rst1.RecordCount > 0 Then
            ErgNo = 0 : Rst1.MoveFirst()
            Do
                Kyl(ErgNo).Ergaz = CStr(Rst1.Fields(0).Value) : Kyl(ErgNo).EbardNo = CByte(Rst1.Fields(1).Value) : ErgNo = ErgNo + 1 : Rst1.MoveNext()
            Loop Until Rst1.EOF
            ' Each Kyliom1 row is one date, and character k of field 3 is group k's shift letter.
            ' FixHours reads a letter by day offset, so the rows must be one per day in date
            ' order.
            Rst2.Open("Select * From Kyliom1 Where " & "Ccode='" & SqlTxt(Ccode.Text) & "' And TmCod='" & SqlTxt(RstRslt.Fields(1).Value) & "' And Kdate>='" & Format(Dats(0), "yyyyMMdd") & "' And Kdate<='" & Format(Dats(1), "yyyyMMdd") & "' Order By Ccode,TmCod,Kdate", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If Rst2.RecordCount > 0 Then
                OneFnd = True : Rst2.MoveFirst()
                Do
                    Bprg(0) = Bprg(0) & Mid(CStr(Rst2.Fields(3).Value), 1, 1) : Bprg(1) = Bprg(1) & Mid(CStr(Rst2.Fields(3).Value), 2, 1)
                    Bprg(2) = Bprg(2) & Mid(CStr(Rst2.Fields(3).Value), 3, 1) : Bprg(3) = Bprg(3) & Mid(CStr(Rst2.Fields(3).Value), 4, 1)
                    Bprg(4) = Bprg(4) & Mid(CStr(Rst2.Fields(3).Value), 5, 1) : Rst2.MoveNext()
                Loop Until Rst2.EOF
            End If
            Rst2.Close()
        End If
        Rst1.Close()
        If Bprg(0) <> "" Or Bprg(1) <> "" Or Bprg(2) <> "" Or Bprg(3) <> "" Or Bprg(4) <> "" Then
            ' All five group totals are computed before any employee is written. EnhmMisSub then
            ' picks its group's slot through EbardNo.
            For ErgNo = 0 To 4 : FixHours(Bprg(ErgNo), ErgNo) : Next ErgNo
            For ErgNo = 0 To 499
                If Kyl(ErgNo).Ergaz <> "" Then EnhmMisSub(ErgNo)
            Next ErgNo
        End If
        Rst2 = Nothing : Rst1 = Nothing
    End Sub
    Private Sub EnhmXeir(ByRef OneFnd As Boolean, ByRef ErgNo As Short, ByRef E() As String)
        Dim Rst1, Rst2 As New ADODB.Recordset
        For I = 0 To 499 : Kyl(I).Ergaz = "" : Kyl(I).EbardNo = 0 : Kyl(I).Eprg = "" : Next
        Dim Exp As String = "Select Ecode From TmimaDet Where Ccode='" & SqlTxt(Ccode.Text) & "' And TmCod='" & SqlTxt(RstRslt.Fields(1).Value) & "' And Ecode>='" & SqlTxt(Trim(E(0))) & "' And Ecode<='" & SqlTxt(Trim(E(1))) & "'"
        If E(2) <> New String("*", 10) Then Exp = Exp & " And Ecode Like '" & SqlTxt(Trim(E(2))) & "'"
        Rst1.Open(Exp, MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If Rst1.RecordCount > 0 Then
            ErgNo = 0 : Rst1.MoveFirst()
            Do
                ' One Kyliom2 row per employee and year. Field month+3 holds that month's schedule
                ' string, and employees without a row are not added to Kyl.
                Rst2.Open("Select * From Kyliom2 Where " & "Ccode='" & SqlTxt(Ccode.Text) & "' And " & "TmCod='" & SqlTxt(RstRslt.Fields(1).Value) & "' And Ecode='" & SqlTxt(Rst1.Fields(0).Value) & "' And Kyear=" & Val(Etos.Text), MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If Rst2.RecordCount > 0 Then Kyl(ErgNo).Ergaz = CStr(Rst1.Fields(0).Value) : Kyl(ErgNo).Eprg = CStr(Rst2.Fields(Month(Dats(0)) + 3).Value) : ErgNo = ErgNo + 1
                Rst2.Close() : Rst1.MoveNext()
            Loop Until Rst1.EOF
        End If
        Rst1.Close()
        For ErgNo = 0 To 499
            ' Each employee's schedule goes into slot 0 and EnhmMisSub runs straight away, because
            ' the next employee overwrites slot 0.
            If Kyl(ErgNo).Ergaz <> "" And Trim(Kyl(ErgNo).Eprg) <> "" Then OneFnd = True : FixHours(Kyl(ErgNo).Eprg, 0) : EnhmMisSub(ErgNo)
        Next ErgNo
        Rst2 = Nothing : Rst1 = Nothing
    End Sub
    Private Sub EnhmMisSub(ByRef ErgNo As Short)
        Dim Kins As Kinrec
        Dim Rst1 As New ADODB.Recordset, KinsD(2) As Short, ImIs As Byte, SumYp As Integer
        Kins.Initialize()
        ' Removes the employee's computed rows for this month (flag 0 in KinsIst, KinsApd and
        ' Kins, and all KinsYper rows) before they are rebuilt.
        MisCon.Execute("Delete From KinsIst Where " & "Ccode='" & SqlTxt(Ccode.Text) & "' And " & "Ecode='" & SqlTxt(Kyl(ErgNo).Ergaz) & "' And " & "Ietos=" & Val(Etos.Text) & " And " & "Imonth=" & Val(Mon.Text) & " And Iapod=0", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Delete From KinsApd Where " & "Ccode='" & SqlTxt(Ccode.Text) & "' And " & "Ecode='" & SqlTxt(Kyl(ErgNo).Ergaz) & "' And " & "Aetos=" & Val(Etos.Text) & " And " & "Amonth=" & Val(Mon.Text) & " And AapodType=0", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Delete From Kins Where " & "Ccode='" & SqlTxt(Ccode.Text) & "' And " & "Ecode='" & SqlTxt(Kyl(ErgNo).Ergaz) & "' And " & "Ketos=" & Val(Etos.Text) & " And " & "Kmonth=" & Val(Mon.Text) & " And Kapod=0", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Delete From KinsYper Where " & "Ccode='" & SqlTxt(Ccode.Text) & "' And " & "Ecode='" & SqlTxt(Kyl(ErgNo).Ergaz) & "' And " & "Yetos=" & Val(Etos.Text) & " And " & "Ymonth=" & Val(Mon.Text), , ADODB.CommandTypeEnum.adCmdText)
        KinsD(0) = 0 : KinsD(1) = 0 : KinsD(2) = 0
        ' Year-to-date sums from earlier months, divided by 10, become KinsD. They limit how much
        ' of each band is left in the loop below.
        Rst1.Open("Select Sum(Khours02),Sum(Khours03),Sum(Khours04) " & "From Kins Where " & "Ccode='" & SqlTxt(Ccode.Text) & "' And " & "Ecode='" & SqlTxt(Kyl(ErgNo).Ergaz) & "' And " & "Ketos=" & Val(Etos.Text) & " And " & "Kmonth<" & Val(Mon.Text), MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        For I = 0 To 2
            If Not IsDBNull(Rst1.Fields(I).Value) Then KinsD(I) = Rst1.Fields(I).Value / 10
        Next
        Rst1.Close() : Rst1.Open("Select * From Ergaz Where " & "Ccode='" & SqlTxt(Ccode.Text) & "' And " & "Ecode='" & SqlTxt(Kyl(ErgNo).Ergaz) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If Rst1.RecordCount > 0 Then
            ' Group sections use the employee's group slot; per-employee sections always use slot
            ' 0.
            If RstRslt.Fields(17).Value = 1 Then ImIs = Kyl(ErgNo).EbardNo Else ImIs = 0
            Kins.Ccode = Ccode.Text : Kins.Ecode = Kyl(ErgNo).Ergaz : Kins.Ketos = Val(Etos.Text) : Kins.Kmonth = Val(Mon.Text) : Kins.Kapod = 0
            LoadKinErg(Kins, Rst1, True, False, False, True, False)
            ' The programme's days with a shift, read as FixHours reads them, are the days worked
            ' that CalcHmErg counts.
            Dim Prg As String = IIf(RstRslt.Fields(17).Value = 1, Bprg(ImIs), Kyl(ErgNo).Eprg)
            For I = 0 To 30 : Kins.Khmerol(I) = IIf(Mid(Prg, I + 1, 1) <> "Ρ" And Trim(Mid(Prg, I + 1, 1)) <> "", 1, 0) : Next
            SumYp = Syper(ImIs, 4)
            ' When field 4 is 5, the employee's slot is at most field 5 and IypalOrom is 1, the
            ' day count is set to 25.
            If RstRslt.Fields(4).Value = 5 And ImIs <= RstRslt.Fields(5).Value And Kins.IypalOrom = 1 Then Sdays(ImIs) = 25
            Kins.Khmeres = Sdays(ImIs) * 1000
            If Kins.IypalOrom = 2 Then Kins.Khour = CShort(Syper(ImIs, 0) - Syper(ImIs, 4))
            Kins.Khours(5) = Syper(ImIs, 1) * 10 : Kins.Khours(6) = Syper(ImIs, 2) * 10 : Kins.Khours(7) = Syper(ImIs, 3) * 10
            ' SumYp first fills band 0 up to GlParam.Yper(0). For example, with SumYp 50 and
            ' Yper(0) 30, Khours(0) = 300 and 20 is left.
            If SumYp <> 0 And GlParam.Yper(0) <> 0 Then If SumYp < GlParam.Yper(0) Then Kins.Khours(0) = SumYp * 10 : SumYp = 0 Else Kins.Khours(0) = GlParam.Yper(0) * 10 : SumYp = SumYp - GlParam.Yper(0)
            If SumYp <> 0 Then
                For I = 0 To 2
                    ' Each band takes what is left under Yper(I+1) minus the year-to-date
                    ' KinsD(I). For example, with Yper 100, KinsD 90 and 20 left, the band gets
                    ' 100 and 10 remains. Anything still left goes to Khours(4).
                    If GlParam.Yper(I + 1) <> 0 And GlParam.Yper(I + 1) > KinsD(I) Then If SumYp < GlParam.Yper(I + 1) - KinsD(I) Then Kins.Khours(I + 1) = SumYp * 10 : SumYp = 0 : Exit For Else Kins.Khours(I + 1) = (GlParam.Yper(I + 1) - KinsD(I)) * 10 : SumYp = SumYp - (GlParam.Yper(I + 1) - KinsD(I))
                Next
            End If
            If SumYp <> 0 Then Kins.Khours(4) = SumYp * 10
            CalcHmErg(Kins)
            ' Nothing is written when CalcHmErg finds no days, so an employee with an empty month
            ' ends up with only the deletions.
            If Kins.Kdays <> 0 Then
                CalcMis(Kins, 1, False, True, True)
                InsertBasics(Kins) : UpdateKins(Kins) : UpdateKinsIst(Kins) : UpdateKinsApd(Kins)
            End If
        End If
        Rst1.Close() : Rst1 = Nothing
    End Sub
    Private Sub FixHours(ByVal ErgPrg As String, ByVal Pos As Byte)
        Dim j As Byte, Brvr As Boolean
        Dim Dats As Date
        Sdays(Pos) = 0 : Syper(Pos, 0) = 0 : Syper(Pos, 1) = 0 : Syper(Pos, 2) = 0 : Syper(Pos, 3) = 0 : Syper(Pos, 4) = 0
        ' OLE dates step by whole days, so this visits each day of the month once, with the day
        ' offset plus 1 giving the position in the schedule string.
        For Ramp As Double = Me.Dats(0).ToOADate To Me.Dats(1).ToOADate
            Dats = Date.FromOADate(Ramp)
            ' "Ρ" and blank positions are days without a shift. The letters Α to Ε pick shifts 0
            ' to 4.
            If Mid(ErgPrg, CInt(Dats.ToOADate - Me.Dats(0).ToOADate + 1), 1) <> "Ρ" And Trim(Mid(ErgPrg, CInt(Dats.ToOADate - Me.Dats(0).ToOADate + 1), 1)) <> "" Then
                Select Case Mid(ErgPrg, Dats.ToOADate - Me.Dats(0).ToOADate + 1, 1)
                    Case "Α" : j = 0
                    Case "Β" : j = 1
                    Case "Γ" : j = 2
                    Case "Δ" : j = 3
                    Case "Ε" : j = 4
                End Select
                Sdays(Pos) = Sdays(Pos) + 1
                Syper(Pos, 0) = Syper(Pos, 0) + Ohour(j, 2)
                ' Each day's length above 80 tenths when field 4 is 5, or above 66.67 when it is
                ' 6, adds to the excess in Syper(,4).
                If RstRslt.Fields(4).Value = 5 And Ohour(j, 2) > 80 Then Syper(Pos, 4) = Syper(Pos, 4) + Ohour(j, 2) - 80
                If RstRslt.Fields(4).Value = 6 And Ohour(j, 2) > 66.67 Then Syper(Pos, 4) = Syper(Pos, 4) + Ohour(j, 2) - 66.67
                Brvr = False
                For I = 0 To 29
                    If GlComp.Cargies(I) = Format(Dats, "ddMMyyyy") Then Brvr = True : Exit For
                Next
                ' A Sunday (day 7 with Monday first) or a date listed in GlComp.Cargies sends the
                ' start-day parts to columns 2 and 3.
                If Weekday(Dats, FirstDayOfWeek.Monday) = 7 Or Brvr Then
                    Syper(Pos, 2) = Syper(Pos, 2) + Ohour(j, 0) : Syper(Pos, 3) = Syper(Pos, 3) + Onyxt(j, 0)
                Else
                    Syper(Pos, 1) = Syper(Pos, 1) + Onyxt(j, 0)
                End If
                Brvr = False
                ' The part after midnight is judged by the following day, so a Saturday night
                ' shift puts its Ohour(,1) and Onyxt(,1) into the Sunday columns.
                For I = 0 To 29
                    If GlComp.Cargies(I) = Format(Date.FromOADate(CDbl(Dats.ToOADate) + 1), "ddMMyyyy") Then Brvr = True : Exit For
                Next
                If Weekday(Date.FromOADate(CDbl(Dats.ToOADate) + 1), FirstDayOfWeek.Monday) = 7 Or Brvr Then
                    Syper(Pos, 2) = Syper(Pos, 2) + Ohour(j, 1) : Syper(Pos, 3) = Syper(Pos, 3) + Onyxt(j, 1)
                Else
                    Syper(Pos, 1) = Syper(Pos, 1) + Onyxt(j, 1)
                End If
            End If
        Next
    End Sub
End Class
