' Gathers the monthly rows of the Oik table into payroll movement records for a range of companies
' and a chosen year and month. F10 or the first toolbar button runs SumData. For each unlocked
' company, SumData deletes the movements flagged Koikodom=1 for that period and rebuilds them from
' Oik rows grouped by company, employee and field 6. FixHmerol and AddOikKin fill one Kinrec per
' group, and WriteKins saves it. RstRslt is shared by the code lookups, SumData and FixHmerol, and
' KeyPr carries the last key from SumOik_KeyDown to SumOik_Activated.
Option Explicit On
Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Public Class SumOik
    ''' <summary>
    ''' Shared recordset that Ccode_Leave and SumData open and close in turn, and that FixHmerol
    ''' reads; it must be closed before it is reopened, and it is set to Nothing on closing.
    ''' </summary>
    Dim RstRslt As New ADODB.Recordset
    ''' <summary>
    ''' KeyPr holds the last unmodified key seen by SumOik_KeyDown: 0 after load, navigation or F10,
    ''' and -1 after an F3 search result is taken. FldCnt is filled by CountCtrls and passed to the
    ''' Lbmodule navigation calls.
    ''' </summary>
    Dim KeyPr, FldCnt As Short
    'Ενημέρωση οικοδομικών σε κινήσεις
    'Φέρνει τους εργαζόμενους που έχουν οικοδομικά για την περίοδο αυτή
    'Ενημερώνει την βασική και τους αντίστοιχους κωδικούς αναλυτικού και υπερεργασίανα για κάθε εργαζόμενο
    Private Sub Ccode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Enter
        ' Only the pattern box (index 2) selects its whole text on entry, so typing replaces the
        ' asterisks.
        Dim index As Short = Ccode.GetIndex(eventSender)
        Select Case index
            Case 2
                Ccode(2).SelectionStart = 0
                Ccode(2).SelectionLength = Ccode(2).MaxLength
        End Select
    End Sub
    Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
        ' After SumOik_FormClosing sets RstRslt to Nothing, a Leave raised while the form closes
        ' does no lookup.
        If IsNothing(RstRslt) Then Exit Sub
        Dim index As Short = Ccode.GetIndex(eventSender)
        Select Case index
            Case 0, 1
                If Trim(Ccode(index).Text) = "" Then
                    Cepon(index).Text = ""
                Else
                    ' Apostrophes are doubled so the typed code stays inside the SQL string
                    ' literal.
                    RstRslt.Open("Select Cepon From Company Where Ccode='" & Replace(Trim(Ccode(index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                    If RstRslt.RecordCount > 0 Then
                        Cepon(index).Text = (RstRslt.Fields(0).Value)
                    Else
                        ' An unknown code is cleared along with the name, so only codes found in
                        ' Company stay in the range boxes.
                        Ccode(index).Text = ""
                        Cepon(index).Text = ""
                    End If
                    RstRslt.Close()
                End If
            Case 2
                ' The pattern is padded with asterisks to ten characters, e.g. "AB" becomes
                ' "AB********"; SumData treats exactly ten asterisks as no pattern.
                Ccode(2).Text = Trim(Ccode(2).Text)
                Ccode(2).Text = Ccode(2).Text & New String("*", 10 - Len(Ccode(2).Text))
        End Select
    End Sub
    Private Sub SumOik_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Restores the flag that SumOik_Load cleared.
        Lbprog.CompSel = True
        RstRslt = Nothing
    End Sub
    Private Sub Exodos()
        Me.Close()
    End Sub
    'Find Buttons
    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        ' The index comes from the fifth character of the button name, e.g. "Find1" gives 1, so it
        ' must match the Ccode box the button serves.
        Dim index As Short = CShort(Mid(eventSender.name, 5, 1))
        Ccode(index).Focus()
        ' Focus is moved first because the F3 branch of SumOik_KeyDown acts on the active control.
        SumOik_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(Keys.F3))
    End Sub

    Private Sub SumOik_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        Dim index As Short
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        ' This runs only when the last key was F3 on a Ccode box, that is, when the form regains
        ' focus from the LbCompSrch search; the picked code is read from Lbprog.Gcode(0).
        If KeyPr = Keys.F3 AndAlso Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
            index = Ccode.GetIndex(Me.ActiveControl)
            If Trim(Lbprog.Gcode(0)) <> "" Then
                Ccode(index).Text = Trim(Lbprog.Gcode(0))
                ' Calling the Leave handler directly fills in the company name as if the user had
                ' left the box.
                Ccode_Leave(Ccode(index), New System.EventArgs())
            End If
            ' After a pick, focus moves on: from the range start to the range end, and from the
            ' range end to the pattern.
            If index = 0 Then
                Ccode(1).Focus()
            Else
                Ccode(2).Focus()
            End If
            ' KeyPr is reset so later activations do not apply the same search result again.
            KeyPr = -1
        End If
        ' KeyPr is 0 after load and after Enter, Up, Down or F10, so those activations put focus
        ' on the first code box.
        If KeyPr = 0 Then Ccode(0).Focus()
    End Sub
    Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ctl As System.Windows.Forms.Control
        ctl = CType(sender, System.Windows.Forms.Control)
        ' A click on anything other than a Find control or a button re-activates the form, which
        ' runs SumOik_Activated.
        If Microsoft.VisualBasic.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is System.Windows.Forms.Button Then Me.Activate()
    End Sub
    Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Activate()
    End Sub
    Private Sub SumOik_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim myList As New System.Collections.Generic.List(Of System.Windows.Forms.Control)
        ' The controls are collected in tab order so each one gets the ForAll_Click handler.
        Dim cnt As System.Windows.Forms.Control = Me.GetNextControl(Me, True)
        myList.Add(cnt)
        While Not cnt Is Nothing
            cnt = Me.GetNextControl(cnt, True)
            If Not cnt Is Nothing Then myList.Add(cnt)
        End While

        For Each cnt In myList
            AddHandler cnt.Click, AddressOf ForAll_Click
        Next
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(160)
        ' Starting KeyPr at 0 makes the first activation focus Ccode(0).
        KeyPr = 0
        ' CompSel is cleared here and set back to True in SumOik_FormClosing.
        Lbprog.CompSel = False
        FixColors(Me)
        CountCtrls(Me, FldCnt)
        ' The pattern starts as all asterisks, which SumData reads as no pattern filter.
        Ccode(2).Text = New String("*", Ccode(2).MaxLength)

        Etos.Text = Year(Sdate)
        Mon.Text = Month(Sdate)
        Progbar.Minimum = 0
        Progbar.Value = 0
        ' When Scomp is set, both ends of the range start at that company and its name is looked
        ' up.
        If Scomp <> "" Then
            Ccode(0).Text = Scomp
            Ccode_Leave(Ccode(0), New System.EventArgs())
            Ccode(1).Text = Scomp
            Ccode_Leave(Ccode(1), New System.EventArgs())
        End If
    End Sub
    Private Sub SumOik_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Dividing KeyData by &H10000 leaves only the modifier bits, so only keys pressed without
        ' Shift, Ctrl or Alt are handled.
        Dim shift As Short = eventArgs.KeyData \ &H10000
        If shift = 0 Then
            Select Case KeyCode

                Case System.Windows.Forms.Keys.Enter
                    eventArgs.Handled = True
                    ' Enter and Down both move to the next field, while Up moves back.
                    Call Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    ' Setting KeyCode to 0 makes KeyPr 0 below, so the next activation focuses
                    ' Ccode(0).
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Up
                    eventArgs.Handled = True
                    Call Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Down
                    eventArgs.Handled = True
                    Call Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True
                    Exodos()
                Case System.Windows.Forms.Keys.F3
                    eventArgs.Handled = True
                    If Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
                        ' The company search opens only from the two range boxes, not from the
                        ' pattern box.
                        If Not Ccode.GetIndex(Me.ActiveControl) > 1 Then
                            LbCompSrch.MdiParent = Main
                            LbCompSrch.Show()
                        End If
                    End If
                Case System.Windows.Forms.Keys.F10
                    eventArgs.Handled = True
                    SumData()
                    KeyCode = 0
            End Select
        End If
        ' Escape and F3 leave their own codes in KeyPr; F3 is the value SumOik_Activated checks
        ' for.
        KeyPr = KeyCode
    End Sub
    Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
        Mon.SelectionStart = 0
        Mon.SelectionLength = Mon.MaxLength
    End Sub
    Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
        FixNumTxt(Mon, 0, False)
        ' A month of 0 or above 12, or text that Val reads as 0, reverts to the month of Sdate.
        If Val(Mon.Text) = 0 Or Val(Mon.Text) > 12 Then Mon.Text = Month(Sdate)
    End Sub
    Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
        Etos.SelectionStart = 0
        Etos.SelectionLength = Etos.MaxLength
    End Sub
    Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
        FixNumTxt(Etos, 0, False)
        ' Any year shorter than four characters reverts to the year of Sdate.
        If Len(Trim(Etos.Text)) < 4 Then Etos.Text = Year(Sdate)
    End Sub
    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click
        Dim Item As System.Windows.Forms.ToolStripItem = eventSender
        ' The action follows the item's position in its ToolStrip: 0 runs SumData and 1 closes the
        ' form.
        Select Case Item.Owner.Items.IndexOf(Item)
            Case 0
                SumData()
            Case 1
                Exodos()
        End Select
    End Sub
    Private Sub SumData()
        Dim Kin As Lbprog.Kinrec
        Dim Ccold, Ecold As String
        Dim CcodeA() As String = New String(2) {}
        Dim RstComp As New ADODB.Recordset
        Dim RstSuiEmfan As New ADODB.Recordset
        Kin.Initialize()
        Dim Sqlst As String
        Dim Pname As Short
        Dim Record As Boolean = False
        If Not Demo() Then Exit Sub
        Lbprog.LoadParam(Val(Etos.Text))
        ' And binds tighter than Or, so the period is locked when the year is before LockEtos, or
        ' equals it with the month at or before LockMon. For example, with LockEtos 2023 and
        ' LockMon 6, 2023/6 is refused and 2023/7 goes on. A zero in either lock value turns the
        ' check off.
        If (Val(Etos.Text) < GlParam.LockEtos Or Val(Etos.Text) = GlParam.LockEtos And Val(Mon.Text) <= GlParam.LockMon) And GlParam.LockEtos <> 0 And GlParam.LockMon <> 0 Then
            ErrMess(33, "", "", 0)
            Exit Sub
        End If
        Ccold = ""
        Ecold = ""
        Pname = -1
        If MsgBox("Το πρόγραμμα θα συγκεντρώσει τις κινήσεις οικοδομικών σε κινήσεις μισθοδοσίας για ΟΛΟΥΣ τους εργαζόμενους των εταιρείων του μήνα,που εχετε επιλέξει." & vbCrLf & "Επιβεβαίωση", MsgBoxStyle.Information + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then Exit Sub
        CcodeA(0) = Ccode(0).Text
        CcodeA(1) = Ccode(1).Text
        CcodeA(2) = Ccode(2).Text
        ' FixOria receives the CcodeA copies, not the box texts.
        FixOria(CcodeA(0), CcodeA(1), CcodeA(2), 10)
        ' Errors jump to Syn, which reports them and resumes at the next statement.
        On Error GoTo Syn
        Sqlst = "Select Ccode,Cepon,ClockEtos,ClockMon From Company Where Ccode>='" & Replace(CcodeA(0), "'", "''") & "' And Ccode<='" & Replace(CcodeA(1), "'", "''") & "'"
        ' The test reads the box text, while the query uses CcodeA(2) as left by FixOria.
        If Ccode(2).Text <> New String("*", 10) Then
            Sqlst = Sqlst & " And Ccode Like '" & Replace(CcodeA(2), "'", "''") & "'"
        End If
        'Select a company
        Sqlst = Sqlst & " Order By Ccode"
        RstComp.Open(Sqlst, MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RstComp.RecordCount > 0 Then
            RstComp.MoveFirst()
            Do
                ' A company is processed only if the period is after its own lock: the year is
                ' above ClockEtos, or equals it with the month above ClockMon. With ClockEtos 2023
                ' and ClockMon 6, 2023/7 is processed and 2023/6 gets the warning below.
                If Val(Etos.Text) > RstComp.Fields(2).Value Or Val(Etos.Text) = RstComp.Fields(2).Value And Val(Mon.Text) > RstComp.Fields(3).Value Then
                    'Delete Kins Data
                    Sqlst = "Delete From KinsIst Where KinsIst.Ccode+KinsIst.Ecode In (Select Kins.Ccode+Kins.Ecode From Kins Inner Join KinsIst On (Kins.Ccode = KinsIst.Ccode And  Kins.Ecode = KinsIst.Ecode And Kins.Ketos = KinsIst.Ietos And Kins.Kmonth = KinsIst.Imonth And Kins.Kapod = KinsIst.Iapod) Where Kins.Ketos=" & Val(Etos.Text) & " And Kins.Kmonth=" & Val(Mon.Text) & " And Kins.Koikodom=1 And Kins.Ccode='" & RstComp.Fields(0).Value & "') And KinsIst.Ietos=" & Val(Etos.Text) & " And KinsIst.Imonth=" & Val(Mon.Text) & " And KinsIst.Ccode='" & RstComp.Fields(0).Value & "'"
                    ' The three detail deletes find their rows through a join with Kins rows
                    ' flagged Koikodom=1, so they must run before the Kins delete. In the reverse
                    ' order the subqueries would match nothing and the old detail rows would
                    ' remain.
                    MisCon.Execute(Sqlst)
                    Sqlst = "Delete From KinsAna Where KinsAna.Ccode+KinsAna.Ecode In (Select Kins.Ccode+Kins.Ecode From Kins Inner Join KinsAna On (Kins.Ccode = KinsAna.Ccode And Kins.Ecode = KinsAna.Ecode And Kins.Ketos = KinsAna.Aetos And Kins.Kmonth = KinsAna.Amonth) Where Kins.Ketos=" & Val(Etos.Text) & " And Kins.Kmonth=" & Val(Mon.Text) & " And Kins.Koikodom=1 And Kins.Ccode='" & RstComp.Fields(0).Value & "') And KinsAna.Aetos=" & Val(Etos.Text) & " And KinsAna.Amonth=" & Val(Mon.Text) & " And KinsAna.Ccode='" & RstComp.Fields(0).Value & "'"
                    MisCon.Execute(Sqlst)
                    Sqlst = "Delete From KinsYper Where KinsYper.Ccode+KinsYper.Ecode In (Select Kins.Ccode+Kins.Ecode From Kins Inner Join KinsYper On (Kins.Ccode = KinsYper.Ccode And Kins.Ecode = KinsYper.Ecode And Kins.Ketos = KinsYper.Yetos And Kins.Kmonth = KinsYper.Ymonth) Where Kins.Ketos=" & Val(Etos.Text) & " And Kins.Kmonth=" & Val(Mon.Text) & " And Kins.Koikodom=1 And Kins.Ccode='" & RstComp.Fields(0).Value & "') And KinsYper.Yetos=" & Val(Etos.Text) & " And KinsYper.Ymonth=" & Val(Mon.Text) & " And KinsYper.Ccode='" & RstComp.Fields(0).Value & "'"
                    MisCon.Execute(Sqlst)
                    ' Only movements flagged Koikodom=1 are removed, so a rerun for the same
                    ' period replaces the earlier result rather than adding to it.
                    Sqlst = "Delete From Kins Where Kins.Ketos=" & Val(Etos.Text) & " And Kins.Kmonth=" & Val(Mon.Text) & " And Kins.Koikodom=1 And Ccode='" & RstComp.Fields(0).Value & "'"

                    MisCon.Execute(Sqlst)
                    ' Sorting by Ccode, Ecode and Oapod keeps each group's rows together, which
                    ' the change test below relies on.
                    Sqlst = "Select * From Oik Where Oetos=" & Val(Etos.Text) & " And Omonth=" & Val(Mon.Text) & " And Ccode='" & RstComp.Fields(0).Value & "'" & " Order By Ccode,Ecode,Oapod"
                    RstRslt.Open(Sqlst, MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                    If (RstRslt.RecordCount > 0) Then
                        Record = True
                        RstRslt.MoveFirst()
                        ' The progress bar is scaled per company and reset to 0 after each one.
                        Progbar.Maximum = RstRslt.RecordCount
                        Do 'Loop for Oik Table
                            ' A new group starts when field 0 (company), field 3 (employee) or
                            ' field 6 differs from the previous row; field 6 also becomes
                            ' Kin.Kapod.
                            If Ccold <> RstRslt.Fields(0).Value Or Ecold <> RstRslt.Fields(3).Value Or Pname <> RstRslt.Fields(6).Value Then
                                ' Ecold is empty only before the first group, so nothing is
                                ' written then.
                                If Ecold <> "" Then
                                    WriteKins(Kin)
                                End If
                                RstSuiEmfan.Open("Select * From Ergaz Where Ccode='" & RstRslt.Fields(0).Value & "' And Ecode='" & RstRslt.Fields(3).Value & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                                ' Kin is zeroed and keyed only when the employee exists in Ergaz,
                                ' and LoadKinErg then fills it from that record.
                                If (RstSuiEmfan.RecordCount > 0) Then

                                    ZeroKinRec(Kin, True)
                                    Kin.Ccode = RstRslt.Fields(0).Value
                                    Kin.Ecode = RstRslt.Fields(3).Value
                                    Kin.Ketos = RstRslt.Fields(4).Value
                                    Kin.Kmonth = RstRslt.Fields(5).Value
                                    Kin.Kapod = RstRslt.Fields(6).Value

                                    Kin.Koikodom = 1
                                    LoadKinErg(Kin, RstSuiEmfan, True, False, True, True, False)
                                End If
                                RstSuiEmfan.Close()
                                Ccold = RstRslt.Fields(0).Value
                                Ecold = RstRslt.Fields(3).Value
                                Pname = RstRslt.Fields(6).Value
                            End If
                            ' FixHmerol reads the current RstRslt row, so it must run before
                            ' MoveNext.
                            FixHmerol(RstRslt, Kin)
                            'Write row of days data
                            AddOikKin(Kin, RstRslt)
                            Progbar.Value = Progbar.Value + 1
                            RstRslt.MoveNext()
                            ' Every 25 rows the UI is allowed to repaint and handle input.
                            If (Progbar.Value Mod 25) = 0 Then Application.DoEvents()
                        Loop Until RstRslt.EOF
                        'Write last employee's data
                        WriteKins(Kin)
                    End If
                    RstRslt.Close()
                    Progbar.Value = 0
                Else
                    MsgBox("Δεν επιτρέπονται μεταβολές στο επιλεγμένο διάστημα." & vbCrLf & "Εταιρεία: " & RstComp.Fields(0).Value & " " & RstComp.Fields(1).Value, MsgBoxStyle.Exclamation, "ΠΡΟΣΟΧΗ")
                End If
                RstComp.MoveNext()
            Loop Until RstComp.EOF
        End If
        RstComp.Close()
        ' Record is True if any company had Oik rows for the period; otherwise ErrMess(18) is
        ' shown.
        If Record Then
            MsgBox("Η ενημέρωση έγινε με επιτυχία.", MsgBoxStyle.Information, "Ενημέρωση Συμβάσεων")
        Else
            ErrMess(18, "", "", 0)
        End If
        RstComp = Nothing
        RstSuiEmfan = Nothing
        Exit Sub
Syn:
        ' One specific error number is reported through ErrMess(7), and any other shows its number
        ' and description.
        If Err.Number = -2147217900 Then
            ErrMess(7, "", "", 0)
        Else
            MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        End If
        ' Resume Next continues after the failing statement, so the company loop keeps going after
        ' an error.
        Resume Next
        On Error GoTo 0

    End Sub
    ''' <summary>
    ''' Marks worked days in the Kin month from up to four date ranges held in fields 72 to 75 of
    ''' the current RstRslt row; it reads RstRslt, not Rslt.
    ''' </summary>
    Private Sub FixHmerol(ByVal Rslt As ADODB.Recordset, ByRef Kin As Lbprog.Kinrec)
        Dim DatesA(1) As Date
        Dim I, N As Byte
        Dim meres As Byte
        Dim NewDate As Date
        N = 0
        Do
            ' Each field holds two dates of eight digits each, in day, month, year order. For
            ' example, "0103202315032023" gives 01/03/2023 to 15/03/2023.
            If Trim(RstRslt.Fields(N + 72).Value) <> "" Then 'Kanena provlima ama yparxei i imerominia
                DatesA(0) = CDate(Mid(RstRslt.Fields(N + 72).Value, 1, 2) & "/" & Mid(RstRslt.Fields(N + 72).Value, 3, 2) & "/" & Mid(RstRslt.Fields(N + 72).Value, 5, 4))
                DatesA(1) = CDate(Mid(RstRslt.Fields(N + 72).Value, 9, 2) & "/" & Mid(RstRslt.Fields(N + 72).Value, 11, 2) & "/" & Mid(RstRslt.Fields(N + 72).Value, 13, 4))
                NewDate = CDate("01/" & Kin.Kmonth & "/" & Kin.Ketos)
                I = 0
                Do
                    ' Weekday counts from Sunday as 1, so meres runs from 0 for Monday to 6 for
                    ' Sunday and selects the row of Kin.Iores.
                    Select Case Weekday(NewDate)
                        Case 1
                            meres = 6
                        Case 2
                            meres = 0
                        Case 3
                            meres = 1
                        Case 4
                            meres = 2
                        Case 5
                            meres = 3
                        Case 6
                            meres = 4
                        Case 7
                            meres = 5
                    End Select
                    ' A day is marked when its weekday has both values of the first or the second
                    ' pair in Iores, the day falls inside the range, and Hmerol for that day is 0.
                    If ((Trim(Kin.Iores(meres, 0)) <> "" And Trim(Kin.Iores(meres, 1)) <> "") Or (Trim(Kin.Iores(meres, 2)) <> "" And Trim(Kin.Iores(meres, 3)) <> "")) And NewDate >= DatesA(0) And NewDate <= DatesA(1) And Kin.Hmerol(I) = 0 Then
                        Kin.Khmerol(I) = 1
                    End If

                    NewDate = NewDate.AddDays(1)
                    ' The walk stops when the month ends, e.g. after day 30 of a 30-day month, and
                    ' I > 30 caps it at 31 days.
                    If Month(NewDate) <> Kin.Kmonth Then Exit Do
                    I = I + 1
                Loop Until I > 30
            End If
            N = N + 1
        Loop Until N > 3
    End Sub
    Private Sub WriteKins(ByRef Kin As Lbprog.Kinrec)
        Dim KinTemp As Lbprog.Kinrec
        KinTemp.Initialize()
        CalcKinSums(Kin)
        ' A group whose Khmeres, Sapod and Skrat, as set by CalcKinSums, are all zero is not
        ' written.
        If Kin.Khmeres <> 0 Or Kin.Sapod <> 0 Or Kin.Skrat <> 0 Then
            ' CalcMis runs on a copy, and only KapodTakt and KapodEk are taken back into Kin.
            CopyKinData(Kin, KinTemp)
            CalcMis(KinTemp, 2, False, False, True)
            Kin.KapodTakt = KinTemp.KapodTakt
            Kin.KapodEk = KinTemp.KapodEk
            InsertBasics(Kin)
            UpdateKins(Kin)
            UpdateKinsIst(Kin)
            ' For Kapod 8, Kanadrom and the column-0 contributions are placed in the Y arrays at
            ' index KanMon(1), then written by UpdateKinsAna.
            If Kin.Kapod = 8 Then
                Kin.Yapod(Kin.KanMon(1)) = 0
                Kin.Yetos(Kin.KanMon(1)) = Kin.KanEt(1)
                Kin.Ymonth(Kin.KanMon(1)) = Kin.KanMon(1)
                Kin.Ymisthos(Kin.KanMon(1)) = Kin.Kanadrom
                Kin.YergazAx(Kin.KanMon(1), 0) = Kin.KergazAx(0, 0)
                Kin.YergodAx(Kin.KanMon(1), 0) = Kin.KergodAx(0, 0)
                Kin.YergazAx(Kin.KanMon(1), 1) = Kin.KergazAx(1, 0)
                Kin.YergodAx(Kin.KanMon(1), 1) = Kin.KergodAx(1, 0)
                UpdateKinsAna(Kin, 1)
            End If
        End If
    End Sub
End Class
