' Adds, changes, deletes or copies one row of the ErgIst table. Lbprog.Ergasia(13) picks the mode
' (1 insert, 2 update, 3 delete, 4 insert a copy), and SaveBut_Click runs the matching SQL on
' Lbmodule.MisCon. For modes other than 1, Load fills the text boxes from the row keyed by the
' packed Gcode(13) string. For mode 1, it computes defaults from selections on the ErgDt form.
' Amounts are stored as scaled integers: Load divides them for display and SaveBut_Click
' multiplies them back. Iorario is checked against the Orario table by LoadOrario, and F3 opens
' OraSrch, whose pick comes back through Gcode(4) when this form is activated again.
Option Strict Off
Option Explicit On

Imports ADODB
Imports VB = Microsoft.VisualBasic


Public Class ErgApodDt
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Used only in Load to read the existing row, and closed there before Load ends.
    ''' </summary>
    Private AdoRslt As ADODB.Recordset = New ADODB.Recordset

    ''' <summary>
    ''' KeyPr holds the last key code left by the KeyDown handler, which Activated reads. FldCnt is
    ''' filled by CountCtrls and passed to Lbmodule.KeyDown and KeyUp for field navigation.
    ''' </summary>
    Dim KeyPr, FldCnt As Short

    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        ' Focus must be on Iorario first, because the F3 branch opens the search only when the
        ' active control's name starts with "Iorario".
        Iorario.Focus()
        ErgApodDt_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))

    End Sub
    Private Sub ErgApodDt_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated

        ' KeyPr is 0 on first activation and after Enter, Down, Up or F10. In that case focus goes
        ' to Ietos, or to Iapod when Ietos is disabled in modes 2 and 3.
        If KeyPr = 0 Then
            If Ietos.Enabled = False Then
                Iapod.Focus()
            Else
                Ietos.Focus()
            End If
        End If
        ' Once the schedule search form returns, the chosen code in Gcode(4) is
        ' copied in only if Iorario still has focus.
        If KeyPr = System.Windows.Forms.Keys.F3 Then
            If VB.Left(Me.ActiveControl.Name, 7) = "Iorario" Then
                If Trim(Lbprog.Gcode(4)) <> "" Then
                    Iorario.text = Trim(Lbprog.Gcode(4))
                End If
                ' Runs even when Gcode(4) is blank, so the description always matches whatever
                ' code Iorario holds.
                LoadOrario()
                Iapod.Focus()
            End If
        End If

    End Sub
    Private Sub ForAll_Click(sender As Object, e As EventArgs)
        ' Activates the form for clicks on any control except Buttons and controls whose name
        ' starts with "Find".
        If VB.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then Me.Activate()

    End Sub
    Private Sub Frm_Click(sender As Object, e As EventArgs) Handles MyBase.Click
        Me.Activate()

    End Sub
    Private Sub ErgApodDt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        On Error GoTo RoutineErr

        Dim controls As New List(Of Control)
        ' Walks all controls in tab order, nested ones included, so that every one gets the
        ' ForAll_Click handler.
        Dim control As Control = GetNextControl(Me, True)
        controls.Add(control)

        Do While control IsNot Nothing
            control = GetNextControl(control, True)
            If control IsNot Nothing Then
                controls.Add(control)
            End If
        Loop

        For Each ct As Control In controls
            AddHandler ct.Click, AddressOf ForAll_Click
        Next

        KeyPr = 0
        ' FldCnt must be set here before any Enter, Up or Down key is handled.
        Lbmodule.CountCtrls(Me, FldCnt)
        Me.Left = (Lbmodule.MainClWid - Me.Width) / 2
        Me.Top = (Lbmodule.MainClHei - Me.Height) / 2
        'Color fix**********************************
        Lbmodule.FixColors(Me)

        Select Case Lbprog.Ergasia(13)
            Case 1
                SaveBut.Text = "Εισαγωγή"
            Case 2
                SaveBut.Text = "Μεταβολή"
            Case 3
                SaveBut.Text = "Διαγραφή"
            Case 4
                SaveBut.Text = "Αντιγραφή"
        End Select
        Me.Text = SaveBut.Text & " Ιστορικών"
        If Lbprog.Ergasia(13) <> 1 Then
            ' Gcode(13) packs the key by position: characters 1-10 are Ccode, 11-20 are Ecode,
            ' 21-24 are Ietos and 25-26 are Imon. Fields are then read by ordinal, so the column
            ' order of ErgIst matters.
            AdoRslt.Open("Select * From ErgIst Where Ccode='" & Replace(VB.Trim(VB.Mid(Lbprog.Gcode(13), 1, 10)), "'", "''") & "' And Ecode='" & Replace(VB.Trim(VB.Mid(Lbprog.Gcode(13), 11, 10)), "'", "''") & "' And Ietos=" & VB.Mid(Lbprog.Gcode(13), 21, 4) & " And Imon=" & VB.Mid(Lbprog.Gcode(13), 25, 2), Lbmodule.MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If AdoRslt.RecordCount > 0 Then
                ' In copy mode the key values are not loaded, so the user must enter a new Ietos
                ' and Imon; these are enabled for mode 4 below.
                If Lbprog.Ergasia(13) <> 4 Then
                    Ietos.text = AdoRslt.Fields(2).Value
                    Imon.text = AdoRslt.Fields(3).Value
                End If
                ' Stored values are integers: Iapod, Isymb, Ittekm and Iatekm are scaled by 100
                ' and Ihours by 1000, so 1050 shows as 10.5. Each Leave handler is called directly
                ' so that the loaded text gets the same formatting as typed input.
                Iapod.Text = AdoRslt.Fields(4).Value / 100
                Me.Iapod_Leave(Iapod, New System.EventArgs())
                Ihours.Text = AdoRslt.Fields(5).Value / 1000
                Me.Ihours_Leave(Ihours, New System.EventArgs())
                Isymb.Text = AdoRslt.Fields(6).Value / 100
                Me.Isymb_Leave(Isymb, New System.EventArgs())
                Ittekm.Text = AdoRslt.Fields(7).Value / 100
                Me.Ittekm_Leave(Ittekm, New System.EventArgs())
                Iatekm.Text = AdoRslt.Fields(8).Value / 100
                Me.Iatekm_Leave(Iatekm, New System.EventArgs())
                Iorario.text = Trim(AdoRslt.Fields(9).Value)
                LoadOrario()
            Else
                Lbmodule.ErrMess(8, "", "", 0)
                ' The close is queued with BeginInvoke so that it runs after Load has finished.
                Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf Me.Close))

            End If
            AdoRslt.Close()
        Else
            ' New rows start with "0" here, which SaveBut_Click rejects, so the user must type
            ' both values.
            Ietos.Text = "0"
            Imon.Text = "0"
            Me.Iapod_Leave(Iapod, New System.EventArgs())
            ' Fixed defaults for Ihours when Eplhres index 1 is selected: 6.667 for EypalOrom
            ' index 0 or 6, and 166.667 for index 1.
            If (ErgDt.EypalOrom.SelectedIndex = 0 Or ErgDt.EypalOrom.SelectedIndex = 6) And ErgDt.Eplhres.SelectedIndex = 1 Then Ihours.Text = "6.667"
            If ErgDt.EypalOrom.SelectedIndex = 1 And ErgDt.Eplhres.SelectedIndex = 1 Then Ihours.Text = "166.667"
            Dim n As Byte
            Dim m As Single
            ' Scales the value CntDH leaves in m to a 40 base. When Efull index 0 is selected and
            ' n is 1 to 4, m is first raised to a five-count: n=4, m=32 gives 40. Then 40*6.667/40
            ' gives 6.667 for EypalOrom index 0, or 166.667 for index 1.
            If ErgDt.EypalOrom.SelectedIndex <= 1 And ErgDt.Eplhres.SelectedIndex = 0 Then
                Lbprog.CntDH(ErgDt.Eorario.Text, n, m, ErgDt.E45.SelectedIndex)
                If ErgDt.Efull.SelectedIndex = 0 And n < 5 And n <> 0 Then m = m * 5 / n
                Ihours.Text = Format(m * (IIf(ErgDt.EypalOrom.SelectedIndex = 0, 6.667, 166.667) / 40), "##0.000")
            End If
            ' EypalOrom index 2 overrides any value set above with 1.000.
            If ErgDt.EypalOrom.SelectedIndex = 2 Then Ihours.Text = "1.000"
            Iorario.text = ErgDt.Eorario.Text
            LoadOrario()
            Me.Ihours_Leave(Ihours, New System.EventArgs())
            Me.Isymb_Leave(Isymb, New System.EventArgs())
            Me.Ittekm_Leave(Ittekm, New System.EventArgs())
            Me.Iatekm_Leave(Iatekm, New System.EventArgs())

        End If
        ' Key fields can be edited only when a new row is written (modes 1 and 4). Update and
        ' delete keep the loaded Ietos and Imon, which SaveBut_Click uses in its Where clause.
        Ietos.Enabled = CBool(Lbprog.Ergasia(13) = 1 Or Lbprog.Ergasia(13) = 4)
        Imon.Enabled = Ietos.Enabled
        On Error GoTo 0
        Exit Sub

' Shows the error and resumes at the next statement, so Load carries on with the remaining steps.
RoutineErr:
        MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        Resume Next

    End Sub

    Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click

        Me.Close()

    End Sub

    Private Sub Iorario_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Iorario.Leave

        LoadOrario()

    End Sub

    Private Sub ErgApodDt_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode


        ' Enter, Down, Up and F10 leave KeyPr at 0. F3 and Escape keep their key code, which
        ' Activated checks on the next activation.
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.Down
                eventArgs.Handled = True
                Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                KeyCode = 0

            Case System.Windows.Forms.Keys.Up
                eventArgs.Handled = True
                Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                KeyCode = 0

            Case System.Windows.Forms.Keys.Escape
                eventArgs.Handled = True
                Me.ExitBut_Click(ExitBut, New System.EventArgs())

            Case System.Windows.Forms.Keys.F3
                eventArgs.Handled = True
                If VB.Left(Me.ActiveControl.Name, 7) = "Iorario" Then
                    ' Opens the search only from Iorario. Its pick is read back from Gcode(4) in
                    ' the Activated handler.
                    OraSrch.MdiParent = Main
                    OraSrch.Show()
                End If

            Case System.Windows.Forms.Keys.F10
                eventArgs.Handled = True
                SaveBut_Click(SaveBut, New System.EventArgs())
                KeyCode = 0

        End Select
        KeyPr = KeyCode

    End Sub

    ''' <summary>
    ''' Selects all text on entry so that typing replaces the value. Every Enter handler below does
    ''' the same for its box.
    ''' </summary>
    Private Sub Iapod_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Iapod.Enter

        Iapod.SelectionStart = 0
        Iapod.SelectionLength = Iapod.MaxLength

    End Sub

    Private Sub Iapod_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Iapod.Leave

        ' Amount boxes are formatted with 2 decimals; Ihours uses 3 and Ietos and Imon use 0.
        Lbmodule.FixNumTxt(Iapod, 2, True)

    End Sub

    Private Sub Isymb_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Isymb.Enter

        Isymb.SelectionStart = 0
        Isymb.SelectionLength = Isymb.MaxLength

    End Sub

    Private Sub Isymb_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Isymb.Leave

        Lbmodule.FixNumTxt(Isymb, 2, True)

    End Sub

    Private Sub Ittekm_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ittekm.Enter

        Ittekm.SelectionStart = 0
        Ittekm.SelectionLength = Ittekm.MaxLength

    End Sub

    Private Sub Ittekm_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ittekm.Leave

        Lbmodule.FixNumTxt(Ittekm, 2, True)

    End Sub

    Private Sub Iatekm_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Iatekm.Enter

        Iatekm.SelectionStart = 0
        Iatekm.SelectionLength = Iatekm.MaxLength

    End Sub

    Private Sub Iatekm_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Iatekm.Leave

        Lbmodule.FixNumTxt(Iatekm, 2, True)

    End Sub

    Private Sub Ihours_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ihours.Enter

        Ihours.SelectionStart = 0
        Ihours.SelectionLength = Ihours.MaxLength

    End Sub

    Private Sub Ihours_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ihours.Leave

        Lbmodule.FixNumTxt(Ihours, 3, False)

    End Sub
    Private Sub Ietos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ietos.Enter

        Ietos.SelectionStart = 0
        Ietos.SelectionLength = Ietos.MaxLength

    End Sub

    Private Sub Ietos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ietos.Leave

        ' The length check runs both before and after FixNumTxt because formatting can change the
        ' text. Anything that is not exactly four characters ends as "0", which saving rejects.
        If Len(Trim(Ietos.text)) <> 4 Then Ietos.text = "0"
        Lbmodule.FixNumTxt(Ietos, 0, False)
        If Len(Trim(Ietos.text)) <> 4 Then Ietos.text = "0"

    End Sub

    Private Sub Imon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Imon.Enter

        Imon.SelectionStart = 0
        Imon.SelectionLength = Imon.MaxLength

    End Sub

    Private Sub Imon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Imon.Leave

        Lbmodule.FixNumTxt(Imon, 0, False)

        ' Values above 12 become "0", which SaveBut_Click rejects.
        If Val(Imon.text) > 12 Then Imon.text = "0"

    End Sub

    Private Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click

        ' Delete skips the checks, since only the key is needed.
        If Lbprog.Ergasia(13) <> 3 Then
            If Trim(Ietos.Text) = "" OrElse Trim(Imon.Text) = "" OrElse Trim(Iapod.Text) = "" OrElse Trim(Ihours.Text) = "" OrElse Val(Ietos.text) = 0 OrElse Val(Imon.text) = 0 OrElse Ihours.Text = 0 Then
                Lbmodule.ErrMess(11, "", "", 0)
                Exit Sub
            End If
        End If

        Dim ExitSub As Boolean

        On Error GoTo RoutineErr

        Select Case Lbprog.Ergasia(13)

            Case 1, 4
                ' Modes 1 and 4 take Ccode and Ecode from Gcode(11) rather than Gcode(13). Amounts
                ' are scaled back to integers: Ihours 12.345 becomes 12345, and Iapod 10.5 becomes
                ' 1050. Options 1 marks the string as command text.
                Lbmodule.MisCon.Execute("Insert Into ErgIst (Ccode,Ecode,Ietos,Imon,Iapod,Ihours,Isymb,Ittekm,Iatekm,Iorario) Values ('" & Replace(VB.Trim(VB.Mid(Lbprog.Gcode(11), 1, 10)), "'", "''") & "','" & Replace(VB.Trim(VB.Mid(Lbprog.Gcode(11), 11, 10)), "'", "''") & "'," & Val(Ietos.text) & "," & Val(Imon.text) & "," & CLng(Math.Round(Iapod.Text * 100)) & "," & CLng(Math.Round(Ihours.Text * 1000)) & "," & CLng(Math.Round(Isymb.Text * 100)) & "," & CLng(Math.Round(Ittekm.Text * 100)) & "," & CLng(Math.Round(Iatekm.Text * 100)) & ",'" & Replace(Iorario.text, "'", "''") & "')", Options:=1)

            Case 2
                ' Ccode and Ecode come from Gcode(13), while Ietos and Imon come from the boxes,
                ' which are disabled in this mode and hold the loaded key.
                Lbmodule.MisCon.Execute("Update ErgIst Set Iapod=" & CLng(Math.Round(Iapod.Text * 100)) & ",Ihours=" & CLng(Math.Round(Ihours.Text * 1000)) & ",Isymb=" & CLng(Math.Round(Isymb.Text * 100)) & ",Ittekm=" & CLng(Math.Round(Ittekm.Text * 100)) & ",Iatekm=" & CLng(Math.Round(Iatekm.Text * 100)) & ",Iorario='" & Replace(Iorario.text, "'", "''") & "' Where Ccode='" & Replace(VB.Trim(VB.Mid(Lbprog.Gcode(13), 1, 10)), "'", "''") & "' And Ecode='" & Replace(VB.Trim(VB.Mid(Lbprog.Gcode(13), 11, 10)), "'", "''") & "' And Ietos=" & Val(Ietos.text) & " And Imon=" & Val(Imon.text), Options:=1)

            Case 3
                Lbmodule.MisCon.Execute("Delete From ErgIst Where Ccode='" & Replace(VB.Trim(VB.Mid(Lbprog.Gcode(13), 1, 10)), "'", "''") & "' And Ecode='" & Replace(VB.Trim(VB.Mid(Lbprog.Gcode(13), 11, 10)), "'", "''") & "' And Ietos=" & Val(Ietos.text) & " And Imon=" & Val(Imon.text), Options:=1)

        End Select

        On Error GoTo 0
        ' ExitSub is set only by the error handler, so the form closes only when the statement ran
        ' without error.
        If ExitSub = False Then
            Me.Close()
        End If

        Exit Sub

RoutineErr:
        ' This error number shows ErrMess(7); any other error shows its number and text. Either
        ' way ExitSub keeps the form open.
        If Err.Number = -2147217900 Then
            Lbmodule.ErrMess(7, "", "", 0)
        Else
            MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "ΠΡΟΣΟΧΗ !!!")
        End If
        ExitSub = True

        Resume Next

    End Sub

    ''' <summary>
    ''' Looks up the Orario row whose Ocode equals Iorario and shows its Oper in IorarioLekt. If no
    ''' row matches, Iorario is cleared as well, so an unknown code never stays in the box that is
    ''' saved.
    ''' </summary>
    Private Sub LoadOrario()
        Dim RsO As ADODB.Recordset = New ADODB.Recordset

        If Trim(Iorario.text) = "" Then
            IorarioLekt.Text = ""
            Exit Sub
        End If
        ' A keyset cursor is opened so that RecordCount reports the real number of matching rows.
        RsO.Open("Select Oper From Orario Where Ocode='" + Replace(Iorario.Text, "'", "''") + "'", Lbmodule.MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RsO.RecordCount > 0 Then
            IorarioLekt.Text = RsO.Fields(0).Value
        Else
            Iorario.text = ""
            IorarioLekt.Text = ""
        End If
        RsO.Close()
        RsO = Nothing
    End Sub

End Class
